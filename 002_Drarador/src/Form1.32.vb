Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.IO.File
Imports System.Data.DataTable
Imports System.Management

Imports System.Security.Cryptography
Imports System.Threading
Imports System.Globalization
Imports DevComponents.Editors.DateTimeAdv

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try


            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip3.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            StatusStrip1.BringToFront()

            d_type_last = 0
            d_type_last = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "iCalendarType", Nothing)
            s_countr = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sCountry", Nothing)

            ToolStrip2.Location = New Point(0, 114)
            ToolStrip3.Location = New Point(0, 114)

            Label1.BringToFront()

            ButtonItem02.Enabled = False
            ButtonItem81.Enabled = False
            ButtonItem03.Enabled = False
            ButtonItem106.Enabled = False
            ButtonItem04.Enabled = False
            ButtonItem34.Enabled = False
            ButtonItem06.Enabled = False
            ButtonItem07.Enabled = False
            ButtonItem105.Enabled = False
            ButtonItem104.Enabled = False
            ButtonItem12.Enabled = False
            ButtonItem13.Enabled = False
            ButtonItem107.Enabled = False
            ButtonItem4.Enabled = False
            ButtonItem117.Enabled = False

            Try
                win_ver_02 = My.Computer.Info.OSFullName.ToUpper().ToString
                win_ver_03 = win_ver_02.Substring(0, 9)
                If win_ver_03 = "Microsoft" Or win_ver_03 = "MICROSOFT" Or win_ver_03 = "microsoft" Then
                    nlss3 = win_ver_02.Length - 9
                    ver_win = win_ver_02.Substring(9, nlss3).Trim
                Else
                    ver_win = win_ver_02
                End If
            Catch ex As Exception
                win_ver_01 = ""
            End Try

            Me.FormBorderStyle = FormBorderStyle.Sizable

            close_lan1 = GetSetting("Drarador2004", "Karim_Nader", "close_lan", "")
            close_lan = Val(close_lan1)
            If close_lan <= 0 Then
                close_lan = "2"
            End If

            If close_lan = "1" Then
                tarkhname = "غير مسجل"
            ElseIf close_lan = "2" Then
                tarkhname = "Unregistered"
            ElseIf close_lan = "3" Then
                tarkhname = "غير مسجل"
            End If

            Dim dce6 As String
            status = GetSetting("xday1n", "software", "update", "")

            demo1 = Gf()

            ToolStripStatusLabel2.Text = tarkhname

            If demo1 = 1 Then
                Try
                    dce6 = GetSetting("DraradorSoft", "corere", "con", "")
                Catch ex As Exception
                    dce6 = "0"
                End Try
                If dce6 = "" Or dce6 = "0" Then
                    dce6 = 1
                End If

                Dim nj As Integer
                nj = Val(dce6)
                If nj > 0 Then
                    If nj = 1 Or nj = 2 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("الرجاء التأكد من تثبيت دارة الحماية على منفذ التوصيل", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                            nj = nj + 1
                            SaveSetting("DraradorSoft", "corere", "con", nj)

                            If nj = 3 Then
                                SaveSetting("DraradorSoft", "corere", "con", 4)
                                SaveSetting("xday1n", "software", "update", towak)
                                status = towak

                                SaveSetting("Drarador2004", "Karim_Nader", "ver", "")
                                ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
                                SaveSetting("Drarador2004", "Karim_Nader", "Server", My.Computer.Name + "\SQLEXPRESS")
                                server_name = GetSetting("Drarador2004", "Karim_Nader", "Server", "")

                            End If
                            End
                        ElseIf close_lan = "2" Then
                            MsgBox("Please make sure the USB protection is installed on the connection port", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                            nj = nj + 1
                            SaveSetting("DraradorSoft", "corere", "con", nj)

                            If nj = 3 Then
                                SaveSetting("DraradorSoft", "corere", "con", 4)
                                SaveSetting("xday1n", "software", "update", towak)
                                status = towak

                                SaveSetting("Drarador2004", "Karim_Nader", "ver", "")
                                ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
                                SaveSetting("Drarador2004", "Karim_Nader", "Server", My.Computer.Name + "\SQLEXPRESS")
                                server_name = GetSetting("Drarador2004", "Karim_Nader", "Server", "")

                            End If
                            End
                        End If
                    End If

                End If
            Else
                SaveSetting("DraradorSoft", "corere", "con", 0)
            End If


            Try
                Try
                    If tarkhname = "Unregistered" Or tarkhname = "غير مسجل" Or tarkhname = "" Then
                    End If
                Catch ex As Exception
                End Try

                If acc_code20 <> "" Then
                    c_code = 21
                ElseIf acc_code19 <> "" Then
                    c_code = 20
                ElseIf acc_code17 <> "" Then
                    c_code = 18
                ElseIf acc_code16 <> "" Then
                    c_code = 17
                ElseIf acc_code15 <> "" Then
                    c_code = 16
                ElseIf acc_code14 <> "" Then
                    c_code = 15
                ElseIf acc_code13 <> "" Then
                    c_code = 14
                ElseIf acc_code12 <> "" Then
                    c_code = 13
                ElseIf acc_code11 <> "" Then
                    c_code = 12
                ElseIf acc_code10 <> "" Then
                    c_code = 11
                ElseIf acc_code9 <> "" Then
                    c_code = 10
                ElseIf acc_code8 <> "" Then
                    c_code = 9
                ElseIf acc_code7 <> "" Then
                    c_code = 8
                ElseIf acc_code6 <> "" Then
                    c_code = 7
                ElseIf acc_code5 <> "" Then
                    c_code = 6
                ElseIf acc_code4 <> "" Then
                    c_code = 5
                ElseIf acc_code3 <> "" Then
                    c_code = 4
                ElseIf acc_code2 <> "" Then
                    c_code = 3
                ElseIf acc_code1 <> "" Then
                    c_code = 2
                ElseIf acc_code <> "" Then
                    c_code = 1
                Else
                    c_code = 1
                End If

                If Master_acc_code = Nothing Or Master_acc_code = "" Then
                    Master_acc_code = acc_code
                End If


                Try
                    If demo1 = "0" Then
                        SaveSetting("Rami1997", "USB", "NAME", tarkhname)
                    End If

                    Status_Drarador = "OPEN"
                    Process9_Exited(sender, e)
                    Status_Drarador = "NOTHING"
                Catch ex As Exception

                End Try
                If demo1 = "0" Then
                    ToolStripStatusLabel2.Text = tarkhname
                    GoTo tyu
                ElseIf demo1 = 1 Then

                ElseIf demo1 = "0" Then
                    ToolStripStatusLabel2.Text = tarkhname
                End If
                demo1 = 1
                not_yet = 1

                If demo1 = "1" And flat1 = "1" And flat2 = "0" Then
                    MsgBox("عذراً لا يمكن فتح البرنامج الآن الرجاء الإتصال بقسم الدعم الفني للشركة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2522")
            End Try

tyu:
            Try
                Try
                    doo = 1
                    desk = "0"
                    desktop()
                    Label161.Visible = False
                    ver_pp = ButtonItem1507.Text.Trim
                    ver_pp = Microsoft.VisualBasic.Right(ver_pp, 8)

                    Drarador_PC_Name = System.Net.Dns.GetHostName
                    Drarador_IP_Address = System.Net.Dns.GetHostByName(Drarador_PC_Name).AddressList(0).ToString

                    pp = System.Reflection.Assembly.GetExecutingAssembly.Location
                    path_drarador = pp

                    pp1 = System.IO.Path.GetDirectoryName(pp) & System.IO.Path.DirectorySeparatorChar
                    SaveSetting("Drarador Soft", "path_Folder", "path", pp1)

                    SaveSetting("Drarador Soft", "Birth", "yy", "2024")


                    Try
                        Dim mm As String
                        Dim op As String
                        mm = Format(Now, "MM")

                        If mm <= "03" Then
                            op = "A"
                        ElseIf mm <= "06" Then
                            op = "B"
                        ElseIf mm <= "09" Then
                            op = "C"
                        ElseIf mm <= "12" Then
                            op = "D"
                        End If

                        SaveSetting("Drarador Soft", "part", "pp", op)
                        SaveSetting("EPSOON", "part", "pp", OutOfvalue)


                        ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")

                        If ver_net > "1" And status <> "AZ" And status <> "WS" Then
                            SaveSetting("Drarador2004", "Karim_Nader", "ver", "")
                            ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
                        End If

                        If ver_net = "" Then
                            GoTo reso
                        End If

                        If ver_net = "1" Then
                            GoTo reso
                        End If

                        If on_code = "" Then
                            on_code = "cl1"
                            ver_net = 2

                        ElseIf on_code = "On" Or on_code = "on1" Or on_code = "on2" Or on_code = "on3" Then
                            ver_net = 3

                        ElseIf (on_code = "cl0" And ver_net > 1) Or (on_code = "cl1" And ver_net > 1) Or (on_code = "cl2" And ver_net > 1) Or (on_code = "cl3" And ver_net > 1) Then
                            ver_net = 2

                        End If


                        SaveSetting("Drarador2004", "Karim_Nader", "ver", ver_net)


                        If on_code = "" And ver_net = "3" And TXT_P = "N" Then

                            If acc_server = 2 Then
                                SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                                ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")

                            ElseIf acc_server = 1 Then
                                SaveSetting("Drarador2004", "Karim_Nader", "Server", pc_name + "\SQLEXPRESS")
                                SaveSetting("Drarador2004", "Karim_Nader", "ver", "")
                                ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")

                            End If

                        End If

                        pc_on_code = GetSetting("Drarador2004", "Karim_Nader", "cox", "")

                        Try

                            If ver_net <> "" Then

                                If ver_net <> "1" Then

                                    If ver_net = "2" Then

                                        If on_code = "cl0" Then
                                            If pc_on_code = "" Or pc_on_code = "1" Then


                                            ElseIf pc_on_code = "2" Then
                                                ButtonItem0105.Visible = True
                                                Dim req_TXT_T As System.Net.HttpWebRequest
                                                Dim res_TXT_T As System.Net.HttpWebResponse

                                                Try
                                                    req_TXT_T = DirectCast(System.Net.HttpWebRequest.Create("http://licensing.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                                                    res_TXT_T = DirectCast(req_TXT_T.GetResponse(), System.Net.HttpWebResponse)

                                                    Dim sr_TXT_T As New System.IO.StreamReader(res_TXT_T.GetResponseStream())
                                                    TXT_T = sr_TXT_T.ReadToEnd()
                                                Catch ex As Exception

                                                    If close_lan = "1" Or close_lan = "3" Then
                                                        MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                    ElseIf close_lan = "2" Then
                                                        MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                                                    End If
                                                    Exit Sub

                                                End Try

                                                Dim ws, ww, dd As String

                                                ws = TXT_T.Substring(0, 6)
                                                ww = TXT_T.Substring(7, 4)
                                                dd = TXT_T.Substring(12, 5)

                                                If TXT_T.Substring(18, 1) = "d" Then
                                                    TXT_T = "srv" & ws & Val(dd) / 11 & ".ddns.example"

                                                Else
                                                    TXT_T = "srv" & ws & Val(dd) / 11 & ".myftp.example"

                                                End If

                                                TXT_T = "2" + TXT_T
                                                TXT_T = "" + TXT_T

                                                pc_name = My.Computer.Name
                                                SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                                                SaveSetting("Drarador2004", "Karim_Nader", "Server", TXT_T)
                                                SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
                                                SaveSetting("Drarador2004", "Karim_Nader", "location", "C:")

                                                If regserial = "" Then
                                                    regserial = "1"
                                                End If
                                                SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)

                                            ElseIf pc_on_code = "3" Then
                                                ButtonItem0105.Visible = True
                                                Dim req_TXT_T As System.Net.HttpWebRequest
                                                Dim res_TXT_T As System.Net.HttpWebResponse

                                                Try
                                                    req_TXT_T = DirectCast(System.Net.HttpWebRequest.Create("http://licensing.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                                                    res_TXT_T = DirectCast(req_TXT_T.GetResponse(), System.Net.HttpWebResponse)

                                                    Dim sr_TXT_T As New System.IO.StreamReader(res_TXT_T.GetResponseStream())
                                                    TXT_T = sr_TXT_T.ReadToEnd()
                                                Catch ex As Exception

                                                    If close_lan = "1" Or close_lan = "3" Then
                                                        MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                    ElseIf close_lan = "2" Then
                                                        MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                                                    End If
                                                    Exit Sub

                                                End Try

                                                Dim ws, ww, dd As String

                                                ws = TXT_T.Substring(0, 6)
                                                ww = TXT_T.Substring(7, 4)
                                                dd = TXT_T.Substring(12, 5)

                                                If TXT_T.Substring(18, 1) = "d" Then
                                                    TXT_T = "srv" & ws & Val(dd) / 11 & ".ddns.example"

                                                Else
                                                    TXT_T = "srv" & ws & Val(dd) / 11 & ".myftp.example"

                                                End If

                                                TXT_T = "3" + TXT_T
                                                TXT_T = "" + TXT_T

                                                pc_name = My.Computer.Name
                                                SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                                                SaveSetting("Drarador2004", "Karim_Nader", "Server", TXT_T)
                                                SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
                                                SaveSetting("Drarador2004", "Karim_Nader", "location", "C:")

                                                If regserial = "" Then
                                                    regserial = "1"
                                                End If
                                                SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)
                                            End If


                                        ElseIf on_code = "cl1" Or on_code = "" Then
                                            ButtonItem0105.Visible = True
                                            Dim req_TXT_T As System.Net.HttpWebRequest
                                            Dim res_TXT_T As System.Net.HttpWebResponse

                                            Try
                                                req_TXT_T = DirectCast(System.Net.HttpWebRequest.Create("http://licensing.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                                                res_TXT_T = DirectCast(req_TXT_T.GetResponse(), System.Net.HttpWebResponse)

                                                Dim sr_TXT_T As New System.IO.StreamReader(res_TXT_T.GetResponseStream())
                                                TXT_T = sr_TXT_T.ReadToEnd()
                                            Catch ex As Exception

                                                If close_lan = "1" Or close_lan = "3" Then
                                                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                ElseIf close_lan = "2" Then
                                                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                                                End If
                                                Exit Sub

                                            End Try

                                            Dim ws, ww, dd As String

                                            ws = TXT_T.Substring(0, 6)
                                            ww = TXT_T.Substring(7, 4)
                                            dd = TXT_T.Substring(12, 5)

                                            If TXT_T.Substring(18, 1) = "d" Then
                                                TXT_T = "srv" & ws & Val(dd) / 11 & ".ddns.example"

                                            Else
                                                TXT_T = "srv" & ws & Val(dd) / 11 & ".myftp.example"

                                            End If

                                            TXT_T = "" + TXT_T

                                            pc_name = My.Computer.Name
                                            SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                                            SaveSetting("Drarador2004", "Karim_Nader", "Server", TXT_T)
                                            SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
                                            SaveSetting("Drarador2004", "Karim_Nader", "location", "C:")

                                            If regserial = "" Then
                                                regserial = "1"
                                            End If
                                            SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)

                                        ElseIf on_code = "cl2" Then
                                            ButtonItem0105.Visible = True
                                            Dim req_TXT_T As System.Net.HttpWebRequest
                                            Dim res_TXT_T As System.Net.HttpWebResponse

                                            Try
                                                req_TXT_T = DirectCast(System.Net.HttpWebRequest.Create("http://licensing.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                                                res_TXT_T = DirectCast(req_TXT_T.GetResponse(), System.Net.HttpWebResponse)

                                                Dim sr_TXT_T As New System.IO.StreamReader(res_TXT_T.GetResponseStream())
                                                TXT_T = sr_TXT_T.ReadToEnd()
                                            Catch ex As Exception

                                                If close_lan = "1" Or close_lan = "3" Then
                                                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                ElseIf close_lan = "2" Then
                                                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                                                End If
                                                Exit Sub

                                            End Try


                                            Dim ws, ww, dd As String

                                            ws = TXT_T.Substring(0, 6)
                                            ww = TXT_T.Substring(7, 4)
                                            dd = TXT_T.Substring(12, 5)

                                            If TXT_T.Substring(18, 1) = "d" Then
                                                TXT_T = "srv" & ws & Val(dd) / 11 & ".ddns.example"

                                            Else
                                                TXT_T = "srv" & ws & Val(dd) / 11 & ".myftp.example"

                                            End If

                                            TXT_T = "2" + TXT_T
                                            TXT_T = "" + TXT_T

                                            pc_name = My.Computer.Name
                                            SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                                            SaveSetting("Drarador2004", "Karim_Nader", "Server", TXT_T)
                                            SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
                                            SaveSetting("Drarador2004", "Karim_Nader", "location", "C:")

                                            If regserial = "" Then
                                                regserial = "1"
                                            End If
                                            SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)
                                        ElseIf on_code = "cl3" Then
                                            ButtonItem0105.Visible = True
                                            Dim req_TXT_T As System.Net.HttpWebRequest
                                            Dim res_TXT_T As System.Net.HttpWebResponse

                                            Try
                                                req_TXT_T = DirectCast(System.Net.HttpWebRequest.Create("http://licensing.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                                                res_TXT_T = DirectCast(req_TXT_T.GetResponse(), System.Net.HttpWebResponse)

                                                Dim sr_TXT_T As New System.IO.StreamReader(res_TXT_T.GetResponseStream())
                                                TXT_T = sr_TXT_T.ReadToEnd()
                                            Catch ex As Exception

                                                If close_lan = "1" Or close_lan = "3" Then
                                                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                ElseIf close_lan = "2" Then
                                                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                                                End If
                                                Exit Sub

                                            End Try

                                            Dim ws, ww, dd As String

                                            ws = TXT_T.Substring(0, 6)
                                            ww = TXT_T.Substring(7, 4)
                                            dd = TXT_T.Substring(12, 5)

                                            If TXT_T.Substring(18, 1) = "d" Then
                                                TXT_T = "srv" & ws & Val(dd) / 11 & ".ddns.example"

                                            Else
                                                TXT_T = "srv" & ws & Val(dd) / 11 & ".myftp.example"

                                            End If

                                            TXT_T = "3" + TXT_T
                                            TXT_T = "" + TXT_T

                                            pc_name = My.Computer.Name
                                            SaveSetting("Drarador2004", "Karim_Nader", "ver", "2")
                                            SaveSetting("Drarador2004", "Karim_Nader", "Server", TXT_T)
                                            SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
                                            SaveSetting("Drarador2004", "Karim_Nader", "location", "C:")

                                            If regserial = "" Then
                                                regserial = "1"
                                            End If
                                            SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)
                                        End If

                                    ElseIf ver_net = "3" Then
                                        contact_kind = "ONLINE"
                                        ButtonItem0105.Visible = False

                                        Dim req_TXT_T As System.Net.HttpWebRequest
                                        Dim res_TXT_T As System.Net.HttpWebResponse
                                        Try
                                            req_TXT_T = DirectCast(System.Net.HttpWebRequest.Create("http://licensing.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                                            res_TXT_T = DirectCast(req_TXT_T.GetResponse(), System.Net.HttpWebResponse)

                                            Dim sr_TXT_T As New System.IO.StreamReader(res_TXT_T.GetResponseStream())
                                            TXT_T = sr_TXT_T.ReadToEnd()
                                        Catch ex As Exception


                                            If close_lan = "1" Or close_lan = "3" Then
                                                MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                                            ElseIf close_lan = "2" Then
                                                MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                                            End If
                                            Exit Sub

                                        End Try


                                        Dim ws, ww, dd As String

                                        ws = TXT_T.Substring(0, 6)
                                        ww = TXT_T.Substring(7, 4)
                                        dd = TXT_T.Substring(12, 5)

                                        If TXT_T.Substring(18, 1) = "d" Then
                                            TXT_T = "srv" & ws & Val(dd) / 11 & ".ddns.example"

                                        Else
                                            TXT_T = "srv" & ws & Val(dd) / 11 & ".myftp.example"

                                        End If

                                        TXT_T = TXT_T

                                        pc_name = My.Computer.Name
                                        If (on_code = "on" And TXT_P = "N") Or (on_code = "on1" And TXT_P = "N") Then

                                        ElseIf on_code = "on2" And TXT_P = "N" Then
                                            TXT_S1 = TXT_T
                                            TXT_T = "2" + TXT_T
                                            TXT_T = "" + TXT_T

                                        ElseIf on_code = "on3" And TXT_P = "N" Then
                                            TXT_S1 = TXT_T
                                            TXT_T = "3" + TXT_T
                                            TXT_T = "" + TXT_T

                                        End If

                                        pc_name = My.Computer.Name
                                        SaveSetting("Drarador2004", "Karim_Nader", "ver", "3")
                                        SaveSetting("Drarador2004", "Karim_Nader", "Server", TXT_T)
                                        SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
                                        SaveSetting("Drarador2004", "Karim_Nader", "location", "C:")

                                        If regserial = "" Then
                                            regserial = "1"
                                        End If
                                        SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)

                                    ElseIf ver_net = "4" Then
                                        contact_kind = "Safety mode"
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A5640")
                        End Try

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A4647")
                    End Try

reso:
77777888:
                    Try
                        file_loc = GetSetting("Drarador2004", "Karim_Nader", "location", "")
                        server_name = GetSetting("Drarador2004", "Karim_Nader", "Server", "")
                        regserial = GetSetting("Drarador2004", "Karim_Nader", "number", "")
                        pc_name = GetSetting("Drarador2004", "Karim_Nader", "PC", "")


                        If on_code = "on" Or on_code = "on1" Or on_code = "on2" Or on_code = "on3" Then
                            ver_net = 3
                        Else

                            ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
                        End If


                        If ver_net = "2" And vld_date1 = "open97" Or ver_net = "3" And vld_date1 = "open97" Then
                            ver_net = ""
                            SaveSetting("Drarador2004", "Karim_Nader", "Server", pc_name + "\SQLEXPRESS")
                            SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
                            SaveSetting("Drarador2004", "Karim_Nader", "ver", ver_net)

                            End
                        End If

                        If ver_net = "" Then
                            ToolStripStatusLabel15.Text = "SQLEXPRESS"
                            ToolStripStatusLabel18.Text = ""

                        ElseIf ver_net = "1" Then
                            ToolStripStatusLabel15.Text = "Server"
                            ToolStripStatusLabel18.Text = ""
                            Panel1.Enabled = True

                        ElseIf ver_net = "2" Or on_code = "" Or on_code = "cl1" Or on_code = "cl2" Or on_code = "cl3" Then
                            If on_code = "" Or on_code = "cl1" Then
                                ToolStripStatusLabel15.Text = "Cloud 1"
                            ElseIf on_code = "cl2" Then
                                ToolStripStatusLabel15.Text = "Cloud 2"
                            ElseIf on_code = "cl3" Then
                                ToolStripStatusLabel15.Text = "Cloud 3"
                            ElseIf on_code = "cl0" Then


                                If pc_on_code = "" Or pc_on_code = "1" Then
                                    ToolStripStatusLabel15.Text = "Cloud 1"

                                ElseIf pc_on_code = "2" Then
                                    ToolStripStatusLabel15.Text = "Cloud 2"

                                ElseIf pc_on_code = "3" Then
                                    ToolStripStatusLabel15.Text = "Cloud 3"
                                End If
                            End If

                            ToolStripStatusLabel18.Text = vld_date1

                        ElseIf ver_net = "3" Then
                            If on_code = "on" Or on_code = "on1" Then
                                ToolStripStatusLabel15.Text = "ONLINE 1"
                                ToolStripStatusLabel18.Text = vld_date1

                            ElseIf on_code = "on2" Then
                                ToolStripStatusLabel15.Text = "ONLINE 2"
                                ToolStripStatusLabel18.Text = vld_date1

                            ElseIf on_code = "on3" Then
                                ToolStripStatusLabel15.Text = "ONLINE 3"
                                ToolStripStatusLabel18.Text = vld_date1
                            End If

                        ElseIf ver_net = "4" Then
                            ToolStripStatusLabel15.Text = "Safety mode"
                            ToolStripStatusLabel18.Text = vld_date1

                        ElseIf ver_net = "5" Then

                            ToolStripStatusLabel15.Text = "ONLINE TRIAL"
                            ToolStripStatusLabel18.Text = vld_date1

                        ElseIf ver_net = "6" Then
                            ToolStripStatusLabel15.Text = "LICENSED ONLINE"
                            ToolStripStatusLabel18.Text = vld_date1

                        End If

                        If acc_server = 1 And server_name = "appserver.example" Then
                            server_name = ""
                            ver_net = ""
                        End If

                        Try
                            close_lan = GetSetting("Drarador2004", "Karim_Nader", "close_lan", "")
                        Catch ex As Exception
                            SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
                        End Try

                        flat1 = GetSetting("Drarador2004", "Karim_Nader", "flat1", "")
                        If flat1 = "" Then
                            flat1 = "0"
                            SaveSetting("Drarador2004", "Karim_Nader", "flat1", flat1)
                        End If

                        My.Computer.Registry.CurrentUser.CreateSubKey(SettingsKey)
                        My.Computer.Registry.CurrentUser.OpenSubKey(SettingsKey, True)

                        lviw = 1

                        If close_lan = "1" Then
                            CheckBoxItem1.Checked = True
                        ElseIf close_lan = "2" Then
                            CheckBoxItem2.Checked = True
                        Else
                            CheckBoxItem1.Checked = True
                        End If

                        lviw = 0


                        If close_lan = "1" Then
                            If d_type_last = "10" Then
                                ComboBox5.Text = "التقويم الميلادي العربي"
                            ElseIf d_type_last = "1" Then
                                ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                            ElseIf d_type_last = "12" Then
                                ComboBox5.Text = "التقويم الميلادي العربي (تسمية فرنسي)"
                            ElseIf d_type_last = "2" Then
                                ComboBox5.Text = "التقويم الميلادي الإنجليزية"
                            ElseIf d_type_last = "6" Then
                                ComboBox5.Text = "التقويم الهجري"
                            ElseIf d_type_last = "0" Then
                                ComboBox5.Text = "تقويم  ام القرى"
                            End If
                        ElseIf close_lan = "2" Then
                            If d_type_last = "10" Then
                                ComboBox5.Text = "Gregorian calendar Arab"
                            ElseIf d_type_last = "1" Then
                                ComboBox5.Text = "Gregorian calendar Arabic - English name"
                            ElseIf d_type_last = "12" Then
                                ComboBox5.Text = "Gregorian calendar Arabic - French name"
                            ElseIf d_type_last = "2" Then
                                ComboBox5.Text = "English Gregorian calendar"
                            ElseIf d_type_last = "6" Then
                                ComboBox5.Text = "Hijri Calendar"
                            ElseIf d_type_last = "0" Then
                                ComboBox5.Text = "Umm al-Qura calendar"
                            End If

                        ElseIf close_lan = "3" Then
                            If d_type_last = "10" Then
                                ComboBox5.Text = "التقويم الميلادي العربي"
                            ElseIf d_type_last = "1" Then
                                ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                            ElseIf d_type_last = "12" Then
                                ComboBox5.Text = "التقويم الميلادي العربي (تسمية فرنسي)"
                            ElseIf d_type_last = "2" Then
                                ComboBox5.Text = "التقويم الميلادي الإنجليزية"
                            ElseIf d_type_last = "6" Then
                                ComboBox5.Text = "التقويم الهجري"
                            ElseIf d_type_last = "0" Then
                                ComboBox5.Text = "تقويم  ام القرى"
                            End If

                        End If


                        If Val(regserial) = 100 Then
                            come_from = 3
                        End If


                        If server_name = "" Then

                            server_exist = 1
                            SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
                            GroupBox12.Visible = True
                            GroupBox12.BringToFront()
                            Button20.Select()
                            Exit Sub

                        End If

                    Catch ex As Exception

                        server_exist = 1
                        SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
                        GroupBox12.Visible = True
                        GroupBox12.BringToFront()
                        Button20.Select()
                        Exit Sub

                    End Try

                    date1 = Format(Now, "yyyy/MM/dd")
                    dateBAK = Format(Today, "yyyy.MM.dd")

                    Try
                        MkDir(file_loc + "\RALROTEC Drarador\Back up")
                    Catch ex As Exception
                    End Try

                    Try
                        MkDir(pp1 + "My Data")
                    Catch ex As Exception
                    End Try


                    Try

                        CSMD = "Data Source=" + server_name + ";Integrated Security=SSPI;Initial Catalog=master;;connect timeout = 60"

                        oCmd_CSMD = New SqlCommand
                        oCmd_CSMD.Connection = New SqlConnection(CSMD)
                        oCmd_CSMD.CommandTimeout = 1000000
                        oCmd_CSMD.Connection.Open()

                        strSQL = "Select * from sysdatabases"

                        data_adapter = New SqlDataAdapter(strSQL, CSMD)
                        data_set = New DataSet

                        data_adapter.Fill(data_set)

                        kk1 = data_set.Tables(0).Rows.Count - 1


                    Catch ex As Exception
                        MsgBox("الرجاء التأكد من تثبيت قواعد البيانات او الاتصال بالشبكة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A5000")
                        GroupBox10.Visible = True
                        GroupBox10.BringToFront()

                        Exit Sub
                    End Try


                    Dim bb As Integer


                    Dim bb1 As Integer

                    Try
                        strSQL = "Select * from sysdatabases where name='dsorce'"

                        data_adapter = New SqlDataAdapter(strSQL, CSMD)
                        data_set = New DataSet

                        data_adapter.Fill(data_set)
                        kk1 = data_set.Tables(0).Rows.Count - 1

                        If kk1 >= 0 Then
                            bb = 1
                        End If

                        strSQL = "Select * from sysdatabases where name='qui'"
                        data_adapter = New SqlDataAdapter(strSQL, CSMD)
                        data_set = New DataSet

                        data_adapter.Fill(data_set)
                        kk1 = data_set.Tables(0).Rows.Count - 1

                        If kk1 >= 0 Then
                            bb1 = 1
                        End If


                        If bb = "0" Then
                            Try
                                Kill(pp1 + "My Data\dsorce_log.LDF")
                                Kill(pp1 + "My Data\dsorce_data.mdf")
                            Catch ex As Exception
                            End Try

                            CreateDatabase(CSMD, "dsorce", True)

                            CSDD = "Data Source=" + server_name + ";Integrated Security=SSPI;Initial Catalog=dsorce;;connect timeout = 50"

                            oCmd_CSDD = New SqlCommand
                            oCmd_CSDD.Connection = New SqlConnection(CSDD)
                            oCmd_CSDD.CommandTimeout = 1000000
                            oCmd_CSDD.Connection.Open()

                            insert_table10("data_base")
                            insert_table49("regestration")
                            insert_table68("bak")
                            insert_table69("sys")
                            insert_record10("sys", 1, 0, 1, 0, 1, 1, 1, 0, 1, 0)
                            insert_table71("tbt")

                            insert_record10("tbt", "", "", "", "", "", "", "", "", "", "")

                        Else

                            CSDD = "Data Source=" + server_name + ";Integrated Security=SSPI;Initial Catalog=dsorce;;connect timeout = 50"

                            oCmd_CSDD = New SqlCommand
                            oCmd_CSDD.Connection = New SqlConnection(CSDD)
                            oCmd_CSDD.CommandTimeout = 1000
                            oCmd_CSDD.Connection.Open()
                        End If

                        Try
                            strSQL1 = "Select * from sys where sys1 = 1"
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSDD)
                            data_set1 = New DataSet

                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            If kk1 = "0" Then
                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                flat2 = data_row1("sys6")
                            End If
                        Catch ex As Exception
                            insert_table69("sys")
                            insert_record10("sys", 1, 0, 1, 0, 1, 1, 1, 0, 1, 0)
                            strSQL1 = "Select * from sys where sys1 = 1"
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSDD)
                            data_set1 = New DataSet

                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            If kk1 = "0" Then
                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                flat2 = data_row1("sys6")
                            End If

                        End Try

                        Try
                            strSQL1 = "Select * from tbt"
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSDD)
                            data_set1 = New DataSet

                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1

                            If kk1 >= "0" Then
                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                clod_Ddate = data_row1("tbt10")
                                clod_Ddate1 = data_row1("tbt09")

                            End If

                        Catch ex As Exception

                        End Try

                        If bb1 = "0" Then

                            Try
                                Kill(pp1 + "My Data\qui_log.LDF")
                                Kill(pp1 + "My Data\qui_data.mdf")
                            Catch ex As Exception
                            End Try

                            CreateDatabase(CSMD, "qui", True)

                            CSQD = "Data Source=" + server_name + ";Integrated Security=SSPI;Initial Catalog=qui;;connect timeout = 50"

                            oCmd_CSQD = New SqlCommand
                            oCmd_CSQD.Connection = New SqlConnection(CSDD)
                            oCmd_CSQD.CommandTimeout = 1000
                            oCmd_CSQD.Connection.Open()


                            insert_table11("tfirst")
                            insert_table12("tdebt")
                            insert_table13("tcredit")
                            insert_table14("tcom")
                            insert_table14("tcom1")
                            insert_table14("tcom2")
                            insert_table15("tbalance")
                            insert_table_rh6("rh6")
                            insert_table16("tebook1")
                            insert_table17("tebook")
                            insert_table19("tbill")
                            insert_table20("tbill1")
                            insert_table21("tbond")
                            insert_table22("tbond1")
                            insert_table23("acounts1")
                            insert_table233("account2")
                            insert_table333("acounts3")
                            insert_table24("balshow")
                            insert_table244("abd")
                            insert_table_h("hamza")
                            insert_table_s("sthade")
                            insert_table246("roro")
                            insert_table25("mbuzy")
                            insert_table271("baldate")
                            insert_table31("overbal")
                            insert_table38("tmov")
                            insert_table39("acoshow")
                            insert_table361("inven")
                            insert_table37("mchange")
                            insert_table40("profit")
                            insert_table51("daily")
                            insert_table43("mprofit")
                            insert_table44("mmprofit")
                            insert_table433("mprofit1")
                            insert_table45("mpro")
                            insert_table33("slowmat")
                            insert_table35("cdraw")
                            insert_table46("matmov")
                            insert_table47("plist")
                            insert_table115("oopay")
                            insert_table_q01("strmovq")
                            insert_table_q02("quia")


                        Else

                            CSQD = "Data Source=" + server_name + ";Integrated Security=SSPI;Initial Catalog=qui;;connect timeout = 50"

                            oCmd_CSQD = New SqlCommand
                            oCmd_CSQD.Connection = New SqlConnection(CSDD)
                            oCmd_CSQD.CommandTimeout = 1000
                            oCmd_CSQD.Connection.Open()

                        End If


                    Catch ex As Exception

                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A1006")

                    End Try

                Catch ex As Exception

                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A1179")

                End Try

            Finally
                If drive_bak <> "" Then
                    Try
                        MkDir(drive_bak + "\RALROTEC Drarador\Back up")
                    Catch ex As Exception

                    End Try
                End If

            End Try

            Try


                DataGridView1.Rows.Clear()

                Try

                    strsql249 = "Select * from data_base where dba10 = @c0 order by dname"
                    data_adapter249 = New SqlDataAdapter(strsql249, CSDD)
                    add_acc_code_params(data_adapter249.SelectCommand)
                    data_set249 = New DataSet
                    data_adapter249.Fill(data_set249)
                    kk249 = data_set249.Tables(0).Rows.Count - 1


                Catch ex As Exception
                    If ver_net <> "2" And ver_net <> "3" Then

                        If acc_code = "" Then
                            MsgBox("لا يمكن اجراء هذا التحديث بدون وصل دارة الحماية الخاصة بالعميل", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                            End
                        End If


                        If acc_code = "A10300" Or acc_code = "A90000" Then
                            If MessageBox.Show("تأكد من دارة الحماية هل انت متأكد من وصل دارة الحماية الخاصة بالعميل", "تحذير", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                                End
                            End If
                        End If

                        If MessageBox.Show("سيقوم البرنامج بتحديث منصة العمل لديك هل انت متأكد من العملية اذا لم تكن متأكد يفضل الاتصال بقسم الدعم الفني للمساعدة من الافضل ان لا تقوم بها لوحدك", "تحذير", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                            End
                        End If
                        update_dsorce()

                    Else
                        End

                    End If
                End Try


                Try

                    If tarkhname = "Master" Or tarkhname = "سامر خليل" Then
                        strsql249 = "select top 1 * from data_base order by dname"

                    ElseIf c_code = 1 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 order by dname"

                    ElseIf c_code = 2 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 order by dname"
                    ElseIf c_code = 3 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2  order by dname"
                    ElseIf c_code = 4 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3  order by dname"
                    ElseIf c_code = 5 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4  order by dname"
                    ElseIf c_code = 6 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 order by dname"
                    ElseIf c_code = 7 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 order by dname"
                    ElseIf c_code = 8 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 order by dname"
                    ElseIf c_code = 9 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 order by dname"
                    ElseIf c_code = 10 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 order by dname"
                    ElseIf c_code = 11 Then
                        strsql249 = "select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 order by dname"
                    ElseIf c_code = 12 Then
                        strsql249 = "Select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 order by dname"
                    ElseIf c_code = 13 Then
                        strsql249 = "Select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 order by dname"
                    ElseIf c_code = 14 Then
                        strsql249 = "Select top 1 * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 or dba10 = @c13 order by dname"
                    ElseIf c_code = 15 Then
                        strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 or dba10 = @c13 or dba10 = @c14 order by dname"

                    Else
                        strsql249 = "Select top 1 * from data_base where dba10 = @c0 order by dname"

                    End If
                    data_adapter249 = New SqlDataAdapter(strsql249, CSDD)
                    add_acc_code_params(data_adapter249.SelectCommand)
                    data_set249 = New DataSet
                    data_adapter249.Fill(data_set249)
                    kk249 = data_set249.Tables(0).Rows.Count - 1
                    If kk249 >= 0 Then
                        data_row249 = data_set249.Tables(0).Rows(kk249)

                        pro_ver2 = data_row249("dba09")

                        If pro_ver2 = "" Then
                            up_dsorce_ver("data_base", "dba09", pro_ver1)
                        ElseIf pro_ver1 > pro_ver2 Then

                            check_ver_pro(pro_ver2, pro_ver1)
                        End If
                    End If


                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A4649")
                End Try

                If tarkhname = "Master" Or tarkhname = "سامر خليل" Then
                    strsql249 = "select * from data_base order by ldate DESC,itime DESC"

                ElseIf c_code = 1 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 order by dname"

                ElseIf c_code = 2 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 order by dname"
                ElseIf c_code = 3 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2  order by dname"
                ElseIf c_code = 4 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3  order by dname"
                ElseIf c_code = 5 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4  order by dname"
                ElseIf c_code = 6 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 order by dname"
                ElseIf c_code = 7 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 order by dname"
                ElseIf c_code = 8 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 order by dname"
                ElseIf c_code = 9 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 order by dname"
                ElseIf c_code = 10 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 order by dname"
                ElseIf c_code = 11 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 order by dname"
                ElseIf c_code = 12 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 order by dname"
                ElseIf c_code = 13 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 order by dname"
                ElseIf c_code = 14 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 or dba10 = @c13 order by dname"
                ElseIf c_code = 15 Then
                    strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 or dba10 = @c13 or dba10 = @c14 order by dname"

                Else
                    strsql249 = "Select * from data_base where dba10 = @c0 order by dname"

                End If
                data_adapter249 = New SqlDataAdapter(strsql249, CSDD)
                add_acc_code_params(data_adapter249.SelectCommand)
                data_set249 = New DataSet
                data_adapter249.Fill(data_set249)
                kk249 = data_set249.Tables(0).Rows.Count - 1
                If kk249 >= 0 Then
                    DataGridView1.Rows.Add(kk249 + 1)
                    If kk249 < 10 Then
                        DataGridView1.Rows.Add(10 - kk249)
                    End If

                    For w249 As Integer = 0 To kk249
                        data_row249 = data_set249.Tables(0).Rows(w249)
                        DataGridView1.Rows(w249).Cells("Column1").Value = data_row249("dname")
                        DataGridView1.Rows(w249).Cells("Column2").Value = data_row249("comp")
                        DataGridView1.Rows(w249).Cells("Column3").Value = data_row249("ldate")
                        DataGridView1.Rows(w249).Cells("Column4").Value = data_row249("itime")
                        DataGridView1.Rows(w249).Cells("Column6").Value = data_row249("dba01")
                        DataGridView1.Rows(w249).Cells("Column5").Value = data_row249("otime")

                    Next
                Else

                    DataGridView1.Rows.Add(10)
                End If

                coloring_rows_DataGridView1(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

                If demo1 = 1 Then
                    If kk249 >= 2 Then

                        Label17.Enabled = False
                        ButtonItem0102.Enabled = False
                    End If
                    Label161.Visible = True
                    Label161.BringToFront()
                    Label215.Text = "نسخة عرض محدودة"

                ElseIf cb3 = "0" Then

                    If close_lan = "1" Or close_lan = "3" Then
                        Label215.Text = "الحسابات العامة"
                        ToolStripStatusLabel10.Text = "حسابات عامة"
                    ElseIf close_lan = "2" Then
                        Label215.Text = "version General accounts"
                        ToolStripStatusLabel10.Text = "Simple financial analysis"
                    End If
                    Label215.Visible = True
                    Label215.BringToFront()

                ElseIf cb3 = "6" Then

                    If close_lan = "1" Or close_lan = "3" Then
                        Label215.Text = "نقطة بيع"
                        ToolStripStatusLabel10.Text = "نقطة بيع"
                    ElseIf close_lan = "2" Then
                        Label215.Text = "Point of sale"
                        ToolStripStatusLabel10.Text = "Point of sale"

                    End If
                    Label215.Visible = True
                    Label215.BringToFront()

                ElseIf cb3 = 1 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        Label215.Text = "محاسبة ومستودعات"
                        ToolStripStatusLabel10.Text = "المحاسبة والمستودعات"
                    ElseIf close_lan = "2" Then
                        Label215.Text = "Financial analysis with warehouses"
                        ToolStripStatusLabel10.Text = "Financial analysis with warehouses"

                    End If
                    Label215.Visible = True
                    Label215.BringToFront()

                ElseIf cb3 = 3 Then

                    If close_lan = "1" Or close_lan = "3" Then
                        Label215.Text = "محاسبة تكاليف صناعية عامة"
                        ToolStripStatusLabel10.Text = "محاسبة تكاليف صناعية عامة"
                    ElseIf close_lan = "2" Then
                        Label215.Text = "Financial analysis with the cost of a simple industrial"
                        ToolStripStatusLabel10.Text = "Financial analysis with the cost of a simple industrial"

                    End If
                    Label215.Visible = True
                    Label215.BringToFront()

                ElseIf cb3 = 4 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        Label215.Text = "ادارة الاملاك والعقارات"
                        ToolStripStatusLabel10.Text = "ادارة الاملاك والعقارات"
                    ElseIf close_lan = "2" Then
                        Label215.Text = "Real Estate Asset Management"
                        ToolStripStatusLabel10.Text = "Real Estate Asset Management"
                    End If

                    Label215.Visible = True
                    Label215.BringToFront()

                ElseIf cb3 = 5 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        Label215.Text = "محاسبة تكاليف صناعية متقدمة"
                        ToolStripStatusLabel10.Text = "محاسبة تكاليف صناعية متقدمة"
                    ElseIf close_lan = "2" Then
                        Label215.Text = "Financial analysis with the cost of a simple industrial"
                        ToolStripStatusLabel10.Text = "Financial analysis with the cost of a simple industrial"

                    End If
                    Label215.Visible = True
                    Label215.BringToFront()

                ElseIf cb3 = 10 And cb10 = "5" Then

                    If close_lan = "1" Or close_lan = "3" Then
                        Label215.Text = "ادارة قسم الصيانة"
                        ToolStripStatusLabel10.Text = "ادارة قسم الصيانة"
                    ElseIf close_lan = "2" Then
                        Label215.Text = "Maintenance Management Department"
                        ToolStripStatusLabel10.Text = "Maintenance Management Department"
                    End If
                    Label215.Visible = True
                    Label215.BringToFront()

                    ButtonItem04.Visible = False
                    ButtonItem03.Visible = False
                    ButtonItem34.Visible = False
                    ButtonItem07.Visible = False
                    ButtonItem06.Visible = False
                    ButtonItem103.Visible = False
                    ButtonItem105.Visible = False
                    ButtonItem104.Visible = False
                    ButtonItem106.Visible = False
                    ButtonItem12.Visible = False
                    ButtonItem0201.Visible = False
                    ButtonItem0202.Visible = False
                    ButtonItem0203.Visible = False
                    ButtonItem0204.Visible = False
                    ButtonItem22.Visible = False
                    ButtonItem20.Visible = False

                    ToolStrip3.Enabled = False
                    Panel4.Enabled = False
                    Panel2.Enabled = False

                ElseIf cb3 = 10 Then
                    Label215.Visible = False
                    Label161.Visible = True
                    Label161.BringToFront()
                End If

                TxxTT = Label215.Text

                Label2.Select()
                Label2.Focus()

                ToolStripStatusLabel3.Text = acc_code

                StatusStrip1.BringToFront()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A1247")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A1248")

        End Try

    End Sub

    Private Sub add_acc_code_params(ByVal cmd As SqlCommand)
        Dim codes() As String = {acc_code, acc_code1, acc_code2, acc_code3, acc_code4, acc_code5, acc_code6, acc_code7, acc_code8, acc_code9, acc_code10, acc_code11, acc_code12, acc_code13, acc_code14}
        For i As Integer = 0 To codes.Length - 1
            cmd.Parameters.AddWithValue("@c" & i, If(codes(i), ""))
        Next
    End Sub

End Class
