Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            DateTimePicker1.Value = Now
            RadioButton15.Enabled = False
            RadioButton11.Enabled = False
            TextBox3.Visible = False
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            Label2.Text = vld_date1
            If file_loc = "" Then
                file_loc = "c:\"
            End If
            Dim KN As String
            Try
                DriveListBox1.Drive = file_loc
            Catch ex As Exception
                file_loc = "c:\"
                DriveListBox1.Drive = file_loc
            End Try
            If acc_server = "2" Then
                RadioButton3.Enabled = True
                RadioButton4.Enabled = True
            ElseIf acc_server = 1 Then
                RadioButton3.Enabled = False
                RadioButton3.Checked = False
                RadioButton4.Enabled = False
            End If
            Try
                For i = 1 To 500
                    KN = GetSetting("Drarador2014", "serv", i, "")
                    If KN <> "" Then
                        ComboBox1.Items.Add(KN)
                    Else
                        If KN = "" Then
                            If i = 1 Then
                                lin_i1 = 0
                            Else
                                lin_i1 = i - 1
                            End If
                            Exit For
                        End If
                    End If
                Next
            Catch ex As Exception

            End Try
            pc_name = My.Computer.Name
            Label16.Text = pc_name
            If towak <> "AZ" Then
                iidd = Get_EveryThing1()
                what20 = iidd
                TextBox3.Text = what20
            End If
            ComboBox7.Items.Clear()
            strSQL13 = "select * from " & drf002 & " order by taa02"
            data_adapter13 = New System.Data.SqlClient.SqlDataAdapter(strSQL13, CSAD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                For j = 0 To kk13
                    data_row13 = data_set13.Tables(0).Rows(j)
                    If j = 0 Then
                        ComboBox7.Items.Add("")
                    End If
                    ComboBox7.Items.Add(data_row13("taa02"))
                Next
            End If
            fghtyh10(TextBox3.Text.Trim)
            If towak = "AZ" Then
                RadioButton13.Checked = True
                code_5002 = GetSetting("xday2n", "software", "update1", "")
                code_5003 = GetSetting("xday2n", "software", "update2", "")
                ld5201(code_5002, code_5003)

                RadioButton15.Enabled = False
                RadioButton11.Enabled = False
                RadioButton12.Enabled = False
                RadioButton13.Checked = True
                Label10.Text = tarkhname
                Label8.Text = acc_code
                Label11.Text = ""
                Label44.Text = ""
            ElseIf towak = "WS" Then
                code_5002 = GetSetting("xday2n", "software", "update1", "")
                code_5003 = GetSetting("xday2n", "software", "update2", "")
                ld5201(code_5002, code_5003)


                RadioButton15.Enabled = False
                RadioButton11.Enabled = False
                RadioButton12.Enabled = False

                RadioButton14.Checked = True
                Label10.Text = ""
                Label8.Text = ""
                Label11.Text = acc_code
                Label44.Text = tarkhname
            ElseIf towak = "ZA" Then
                RadioButton15.Checked = True
                RadioButton15.Enabled = True
                RadioButton11.Enabled = True
                RadioButton12.Enabled = True
                Label8.Text = tarkhname
                Label10.Text = acc_code
            End If
            If ver_net = "" Then
                RadioButton1.Checked = True
                server_name = pc_name & "\SQLEXPRESS"
                Label17.Text = server_name
                ComboBox1.Text = ""
            ElseIf ver_net = "1" Then
                RadioButton2.Checked = True
                Label17.Text = ""
                ComboBox1.Text = server_name
                Panel1.Enabled = False
            ElseIf ver_net = "2" Then
                RadioButton3.Checked = True
                RadioButton4.Enabled = True
                Label17.Text = ""
                ComboBox1.Text = ""
            ElseIf ver_net = "4" Then
                RadioButton4.Checked = True
                Label17.Text = ""
                ComboBox1.Text = ""
            End If
            RadioButton1.Focus()
            If on_code = "" Or on_code = "cl1" Then
                RadioButton5.Checked = True
            ElseIf on_code = "cl2" Then
                RadioButton6.Checked = True
            ElseIf on_code = "cl0" Then
                If pc_on_code = "" Or pc_on_code = "1" Then
                    RadioButton5.Checked = True
                ElseIf pc_on_code = "2" Then
                    RadioButton6.Checked = True
                ElseIf pc_on_code = "3" Then
                    RadioButton10.Checked = True
                End If
                Panel1.Enabled = True
                RadioButton5.Enabled = True
                RadioButton6.Enabled = True
                RadioButton7.Enabled = False
                RadioButton8.Enabled = False
            ElseIf on_code = "on" Or on_code = "on1" Then
                RadioButton7.Checked = True
            ElseIf on_code = "on2" Then
                RadioButton8.Checked = True
            End If
            Try
                Button1_Click(sender, e)
            Catch ex As Exception

            End Try
        Catch Except As Exception
            MsgBox(Except.Message, MsgBoxStyle.Exclamation, "DorroRio - A4248")
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        pc_name = My.Computer.Name
        Label16.Text = pc_name
        If RadioButton1.Checked = True Then
            Label17.Text = pc_name & "\SQLEXPRESS"
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            kind_ver = ""
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton2.Checked = True Then

            Label17.Text = ""
            ComboBox1.Enabled = True
            ComboBox1.Text = server_name
            kind_ver = "1"
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton3.Checked = True Then
            Dim s_mo, s_km, KKMM As String
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            s_mo = TXT_T.Substring(0, 6)
            s_km = TXT_T.Substring(7, 4)
            KKMM = TXT_T.Substring(12, 5)
            If TXT_T.Substring(18, 1) = "d" Then
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".ddns.net"
            Else
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".myftp.org"
            End If
            TXT_T = TXT_T
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "2"
            Label1.Visible = True
            Label2.Visible = True
        ElseIf RadioButton4.Checked = True Then
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_M.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "4"
            Label1.Visible = True
            Label2.Visible = True
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        pc_name = My.Computer.Name
        Label16.Text = pc_name
        If RadioButton1.Checked = True Then
            Label17.Text = pc_name & "\SQLEXPRESS"
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            Button1.Enabled = False
            Button2.Enabled = False
            kind_ver = ""
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton2.Checked = True Then
            Label17.Text = ""
            ComboBox1.Enabled = True
            ListView1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            ComboBox1.Text = ""
            kind_ver = "1"
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton3.Checked = True Then
            Dim s_mo, s_km, KKMM As String
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            s_mo = TXT_T.Substring(0, 6)
            s_km = TXT_T.Substring(7, 4)
            KKMM = TXT_T.Substring(12, 5)
            If TXT_T.Substring(18, 1) = "d" Then
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".ddns.net"
            Else
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".myftp.org"
            End If
            TXT_T = TXT_T
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "2"
            Label1.Visible = True
            Label2.Visible = True
        ElseIf RadioButton4.Checked = True Then
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_M.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "4"
            Label1.Visible = True
            Label2.Visible = True
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        pc_name = My.Computer.Name
        Label16.Text = pc_name
        If RadioButton1.Checked = True Then
            Label17.Text = pc_name & "\SQLEXPRESS"
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            Button1.Enabled = False
            Button2.Enabled = False
            kind_ver = ""
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton2.Checked = True Then

            Label17.Text = ""
            ComboBox1.Enabled = True
            ListView1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            ComboBox1.Text = ""
            kind_ver = "1"
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton3.Checked = True Then
            Dim s_mo, s_km, KKMM As String
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            s_mo = TXT_T.Substring(0, 6)
            s_km = TXT_T.Substring(7, 4)
            KKMM = TXT_T.Substring(12, 5)
            If TXT_T.Substring(18, 1) = "d" Then
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".ddns.net"
            Else
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".myftp.org"
            End If
            TXT_T = TXT_T
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "2"
            Label1.Visible = True
            Label2.Visible = True
            If on_code = "cl0" Then
                Panel1.Enabled = True
                RadioButton5.Enabled = True
                RadioButton6.Enabled = True
                RadioButton10.Enabled = True
                RadioButton7.Enabled = False
                RadioButton8.Enabled = False
                RadioButton9.Enabled = False
            Else
                Panel1.Enabled = False
                RadioButton5.Enabled = False
                RadioButton6.Enabled = False
                RadioButton10.Enabled = False
                RadioButton7.Enabled = False
                RadioButton8.Enabled = False
                RadioButton9.Enabled = False
            End If
        ElseIf RadioButton4.Checked = True Then
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_M.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "4"
            Label1.Visible = True
            Label2.Visible = True
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        pc_name = My.Computer.Name
        Label16.Text = pc_name
        If RadioButton1.Checked = True Then
            Label17.Text = pc_name & "\SQLEXPRESS"
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            Button1.Enabled = False
            Button2.Enabled = False
            kind_ver = ""
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton2.Checked = True Then

            Label17.Text = ""
            ComboBox1.Enabled = True
            ListView1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            ComboBox1.Text = ""
            kind_ver = "1"
            Label1.Visible = False
            Label2.Visible = False
        ElseIf RadioButton3.Checked = True Then
            Dim s_mo, s_km, KKMM As String
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_T.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            s_mo = TXT_T.Substring(0, 6)
            s_km = TXT_T.Substring(7, 4)
            KKMM = TXT_T.Substring(12, 5)
            If TXT_T.Substring(18, 1) = "d" Then
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".ddns.net"
            Else
                TXT_T = "nar" & s_mo & Val(KKMM) / 11 & ".myftp.org"
            End If
            TXT_T = TXT_T
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "2"
            Label1.Visible = True
            Label2.Visible = True
        ElseIf RadioButton4.Checked = True Then
            Try
                Dim CWH As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create("http://updates.example/nat/TXT_M.txt"), System.Net.HttpWebRequest)
                Using CWX As System.Net.HttpWebResponse = DirectCast(CWH.GetResponse, System.Net.HttpWebResponse)
                    Using reader As New IO.StreamReader(CWX.GetResponseStream)
                        TXT_T = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As Exception
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من اتصال الجهاز بشبكة الانترنت ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("please check your computer is connected the internet", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End Try
            Label17.Text = ""
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
            ListView1.Enabled = False
            kind_ver = "4"
            Label1.Visible = True
            Label2.Visible = True
        End If
    End Sub
End Class
