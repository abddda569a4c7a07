' Saves this form's setup choices and restarts the program. The toolbar save handler works in a
' fixed order. It reads a request kind into towak1 and, for the kinds "ZA" and "NA", checks the
' contact fields and writes them through the record helpers. It then stores the machine mode,
' version, server name and drive in registry settings via SaveSetting and adds the typed server
' name to a remembered list. Last, it calls Process1_Exited, starts path_drarador and exits. The
' ListView, button and label handlers fill ComboBox1 and the radio buttons, passing the picked
' network name through the shared field comp_server1.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports QRCoder
Imports System.Management
Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any early Exit Sub returns before any setting is written. Past validation, an exception goes
    ''' to the outer Catch, which skips every later step, but settings already saved stay saved.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            '---------عام
            If RadioButton15.Checked = True Then
                ' RadioButton15 and RadioButton13 both give "AZ". If none of these five options is
                ' checked, towak1 keeps whatever value it already held.
                towak1 = "AZ"
            ElseIf RadioButton11.Checked = True Then
                towak1 = "WD"
            ElseIf RadioButton12.Checked = True Then
                towak1 = "NA"
            ElseIf RadioButton13.Checked = True Then
                towak1 = "AZ"
            ElseIf RadioButton14.Checked = True Then
                towak1 = "WS"
                ' Only the "WS" choice copies acc_code and tarkhname into the two labels.
                Label11.Text = acc_code
                Label44.Text = tarkhname
            End If

            ' Network mode (RadioButton2) needs a server name. Without one the handler stops here,
            ' before any record or registry write.
            If RadioButton2.Checked = True And ComboBox1.Text.Trim = "" Then
                MsgBox("الرجاء تحديد اسم مخدم السيرفر للشبكة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox1.Select()
                ComboBox1.Focus()
                Exit Sub
            End If
            ' The checks below run in a fixed order, and the first failure stops the handler and
            ' focuses the field. A visible Label38, Label39, Label41, Label40 or Label43 counts as
            ' a missing required field. close_lan 1 or 3 shows the Arabic message and 2 the
            ' English one. Any other close_lan value shows no message but still stops.
            If towak1 = "ZA" Then
                '-----------ملحقة لشركة اخرى
                If Label38.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم منشأة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the company name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    TextBox4.Select()
                    TextBox4.Focus()
                    Exit Sub
                ElseIf Label39.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم العميل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the customer's name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    TextBox5.Select()
                    TextBox5.Focus()
                    Exit Sub
                ElseIf Label41.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم البلد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the country name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    ComboBox2.Select()
                    ComboBox2.Focus()
                    Exit Sub
                ElseIf Label40.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم المدينة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the city name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    ComboBox3.Select()
                    ComboBox3.Focus()
                    Exit Sub
                ElseIf TextBox9.Text.Trim.Length <= 3 Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال رمز البلد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the country code", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    TextBox9.Select()
                    TextBox9.Focus()
                    Exit Sub
                ElseIf TextBox8.Text.Trim.Length <= 6 Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال رقم الجوال", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter your mobile number", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    TextBox8.Select()
                    TextBox8.Focus()
                    Exit Sub
                ElseIf Label43.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال البريد الألكتروني", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter your email", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    TextBox10.Select()
                    TextBox10.Focus()
                    Exit Sub
                End If

                ' The chosen kind is stored in the registry before the record is written.
                SaveSetting("xday1n", "software", "update", towak1)

                Dim gh5, gh5sp, twkg5 As String
                ' gh5sp is derived from the trimmed TextBox3 text by fgh, gh5 comes from fgh11,
                ' and twkg5 copies dttt21. All three go into the record.
                gh5sp = fgh(TextBox3.Text.Trim)
                gh5 = fgh11()
                twkg5 = dttt21
                ' The record is written only when code_5004 is empty. Otherwise this branch writes
                ' nothing to the table.
                If code_5004 = "" Then
                    ' The mobile number is passed both on its own and joined to the country code.
                    ' For example, "+966" and "501234567" give "+966501234567". All later
                    ' arguments are empty strings.
                    insert_record1001(dra001, "1", TextBox4.Text.Trim, TextBox5.Text.Trim, ComboBox2.Text, ComboBox3.Text, TextBox9.Text.Trim, TextBox8.Text.Trim, TextBox9.Text.Trim & TextBox8.Text.Trim, TextBox10.Text.Trim, TextBox3.Text.Trim, gh5sp, new_id1, gh5, twkg5, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If

            ElseIf towak1 = "NA" Then
                '--------استعلام عام
                If Label38.Visible = True Then
                    ' The "NA" kind repeats the same validation order, limits and messages as the
                    ' branch above.
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم منشأة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the company name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    TextBox4.Select()
                    TextBox4.Focus()
                    Exit Sub
                ElseIf Label39.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم العميل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the customer's name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    TextBox5.Select()
                    TextBox5.Focus()
                    Exit Sub
                ElseIf Label41.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم البلد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the country name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    ComboBox2.Select()
                    ComboBox2.Focus()
                    Exit Sub
                ElseIf Label40.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال أسم المدينة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the city name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    ComboBox3.Select()
                    ComboBox3.Focus()
                    Exit Sub
                ElseIf TextBox9.Text.Trim.Length <= 3 Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال رمز البلد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter the country code", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    TextBox9.Select()
                    TextBox9.Focus()
                    Exit Sub
                ElseIf TextBox8.Text.Trim.Length <= 6 Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال رقم الجوال", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter your mobile number", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If

                    TextBox8.Select()
                    TextBox8.Focus()
                    Exit Sub
                ElseIf Label43.Visible = True Then
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("الرجاء إدخال البريد الألكتروني", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = 2 Then
                        MsgBox("Please enter your email", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    TextBox10.Select()
                    TextBox10.Focus()
                    Exit Sub
                End If

                ' As above, the kind is saved to the registry before the record is written.
                SaveSetting("xday1n", "software", "update", towak1)

                Dim gh5, gh5sp, twkg5 As String
                gh5sp = fgh(TextBox3.Text.Trim)
                gh5 = fgh11()
                twkg5 = dttt21
                ' With an empty code_5004 a new row is inserted. Its leading values are blank, and
                ' the trailing values run from the dttt25..dttt20 values and "NA" down to the
                ' company name. Otherwise the existing row is updated instead.
                If code_5004 = "" Then
                    insert_record1002(drb001, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", dttt25, dttt24, dttt23, dttt22, dttt21, dttt20, "NA", TextBox3.Text, dttt21, dttt20, TextBox10.Text.Trim, TextBox8.Text.Trim, TextBox9.Text.Trim, ComboBox3.Text, ComboBox2.Text, TextBox5.Text.Trim, TextBox4.Text.Trim)
                Else
                    ' Arguments come as column-name and value pairs. taa01–taa83 are blanked.
                    ' taa84–taa89 take dttt25 down to dttt20, taa90 gets "NA", and taa91 gets the
                    ' untrimmed TextBox3 text. taa92–taa100 get dttt21, dttt20, then email,
                    ' mobile, country code, city, country, customer and company.
                    update_record1002(drb001, "taa01", "", "taa02", "", "taa03", "", "taa04", "", "taa05", "", "taa06", "", "taa07", "", "taa08", "", "taa09", "", "taa10", "", "taa11", "", "taa12", "", "taa13", "", "taa14", "", "taa15", "", "taa16", "", "taa17", "", "taa18", "", "taa19", "", "taa20", "", "taa21", "", "taa22", "", "taa23", "", "taa24", "", "taa25", "", "taa26", "", "taa27", "", "taa28", "", "taa29", "", "taa30", "", "taa31", "", "taa32", "", "taa33", "", "taa34", "", "taa35", "", "taa36", "", "taa37", "", "taa38", "", "taa39", "", "taa40", "", "taa41", "", "taa42", "", "taa43", "", "taa44", "", "taa45", "", "taa46", "", "taa47", "", "taa48", "", "taa49", "", "taa50", "", "taa51", "", "taa52", "", "taa53", "", "taa54", "", "taa55", "", "taa56", "", "taa57", "", "taa58", "", "taa59", "", "taa60", "", "taa61", "", "taa62", "", "taa63", "", "taa64", "", "taa65", "", "taa66", "", "taa67", "", "taa68", "", "taa69", "", "taa70", "", "taa71", "", "taa72", "", "taa73", "", "taa74", "", "taa75", "", "taa76", "", "taa77", "", "taa78", "", "taa79", "", "taa80", "", "taa81", "", "taa82", "", "taa83", "", "taa84", dttt25, "taa85", dttt24, "taa86", dttt23, "taa87", dttt22, "taa88", dttt21, "taa89", dttt20, "taa90", "NA", "taa91", TextBox3.Text, "taa92", dttt21, "taa93", dttt20, "taa94", TextBox10.Text.Trim, "taa95", TextBox8.Text.Trim, "taa96", TextBox9.Text.Trim, "taa97", ComboBox3.Text, "taa98", ComboBox2.Text, "taa99", TextBox5.Text.Trim, "taa100", TextBox4.Text.Trim)
                End If
            End If
            ' "cox" is written here with the old pc_on_code value. It is written again below once
            ' pc_on_code has been recomputed.
            SaveSetting("Drarador2004", "Karim_Nader", "cox", pc_on_code)
            ' If none of RadioButton5, RadioButton6 or RadioButton10 is checked, pc_on_code is
            ' left unchanged. The same holds for kind_ver with RadioButton1–4.
            If RadioButton5.Checked = True Then
                pc_on_code = 1
            ElseIf RadioButton6.Checked = True Then
                pc_on_code = 2
            ElseIf RadioButton10.Checked = True Then
                pc_on_code = 3
            End If
            If RadioButton1.Checked = True Then
                kind_ver = ""
            ElseIf RadioButton2.Checked = True Then
                kind_ver = "1"
            ElseIf RadioButton3.Checked = True Then
                kind_ver = "2"
            ElseIf RadioButton4.Checked = True Then
                kind_ver = "4"
            End If

            ' kind_ver picks the server source. "" uses Label17, "1" uses the name typed in
            ' ComboBox1, and both "2" and "4" use TXT_T.
            If kind_ver = "" Then
                server_name = Label17.Text
            ElseIf kind_ver = "1" Then
                server_name = ComboBox1.Text.Trim
            ElseIf kind_ver = "2" Then
                server_name = TXT_T
            ElseIf kind_ver = "4" Then
                server_name = TXT_T
            End If
            SaveSetting("Drarador2004", "Karim_Nader", "Server", server_name)
            SaveSetting("Drarador2004", "Karim_Nader", "PC", pc_name)
            SaveSetting("Drarador2004", "Karim_Nader", "ver", kind_ver)
            SaveSetting("Drarador2004", "Karim_Nader", "cox", pc_on_code)

            ' Only the first two characters of the drive string are stored, so "c: [system]"
            ' becomes "c:". regserial defaults to "1" when empty before it is saved.
            If file_loc <> DriveListBox1.Drive.ToString Then
                file_loc = DriveListBox1.Drive.ToString.Substring(0, 2)
                SaveSetting("Drarador2004", "Karim_Nader", "location", file_loc)
                If regserial = "" Then
                    regserial = "1"
                End If
                SaveSetting("Drarador2004", "Karim_Nader", "number", regserial)
            End If
            Dim ss As String

            Try
                If ComboBox1.Text.Trim <> "" Then
                    ' Registry keys 1 to 500 in section "serv" are scanned. The loop stops at the
                    ' first key equal to the typed name, which is then already remembered. It also
                    ' stops at the first empty key, where the name is written under key lin_i1 +
                    ' 1, not under ijm2. Any error here is ignored.
                    For ijm2 As Integer = 1 To 500

                        ss = GetSetting("Drarador2014", "serv", ijm2, "")
                        If ss <> "" Then

                            If ss = ComboBox1.Text.Trim Then
                                Exit For
                            End If
                        End If
                        If ss = "" Then
                            SaveSetting("Drarador2014", "serv", lin_i1 + 1, ComboBox1.Text.Trim)
                            Exit For
                        End If


                    Next
                End If
            Catch ex As Exception

            End Try
            Try
                ' Status_Drarador is "OUT" only while Process1_Exited runs. If that call throws,
                ' the reset to "NOTHING" is skipped and the value stays "OUT".
                Status_Drarador = "OUT"
                ' Process1_Exited is called directly with this button's sender and event
                ' arguments.
                Process1_Exited(sender, e)
                Status_Drarador = "NOTHING"
            Catch ex As Exception

            End Try
            ' The restart notice shows in the close_lan language, then the program relaunches.
            If close_lan = 1 Or close_lan = 3 Then
                MsgBox("تمت عملية الحفظ بنجاح وستم اعادة تشغيل البرنامج", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ElseIf close_lan = 2 Then
                MsgBox("Saved process has successfully we will reboot the program", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
            End If

            Try
                ' close_ii is set to 2 just before Application.Exit. If Process.Start throws, the
                ' error is shown and the application keeps running.
                System.Diagnostics.Process.Start(path_drarador)
                close_ii = 2
                Application.Exit()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2240")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2240")
        End Try
    End Sub
    ''' <summary>
    ''' The table name is joined into the SQL text, so it must name a table whose ten columns take
    ''' these values in order. A Nothing argument is stored as an empty string. The shared oCmd gets
    ''' a fresh connection, and oCmd1 runs on that same connection. Errors are shown in a message
    ''' box, and Finally closes the connection on both success and failure.
    ''' </summary>
    Public Sub insert_record001(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim oCmd1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd1.CommandText = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
            oCmd1.Parameters.AddWithValue("@t1", If(t1, ""))
            oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd1.Parameters.AddWithValue("@t3", If(t3, ""))
            oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd1.Parameters.AddWithValue("@t5", If(t5, ""))
            oCmd1.Parameters.AddWithValue("@t6", If(t6, ""))
            oCmd1.Parameters.AddWithValue("@t7", If(t7, ""))
            oCmd1.Parameters.AddWithValue("@t8", If(t8, ""))
            oCmd1.Parameters.AddWithValue("@t9", If(t9, ""))
            oCmd1.Parameters.AddWithValue("@t10", If(t10, ""))
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4310")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The list is rebuilt from GetNames, and each name gets image index 0. If GetNames throws, the
    ''' error is dropped and any names added so far stay in the list.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ListView1.Items.Clear()
            Dim remoteComputerName As String

            For Each remoteComputerName In GetNames()
                ListView1.Items.Add(remoteComputerName, 0)
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each selected item overwrites comp_server1 with its first column's text, so with several
    ''' selected the last one wins. That name then goes into ComboBox1.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Dim Item As ListViewItem
        For Each Item In Me.ListView1.SelectedItems
            comp_server1 = Item.SubItems.Item(0).Text

        Next Item
        ComboBox1.Text = comp_server1

    End Sub

    ''' <summary>
    ''' Selection only records the name in comp_server1. Button2 or a double-click copies it into
    ''' ComboBox1.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim Item As ListViewItem
        For Each Item In Me.ListView1.SelectedItems
            comp_server1 = Item.SubItems.Item(0).Text

        Next Item
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ComboBox1.Text = comp_server1
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Two specific host names are refused by blanking the box. The same check in TextChanged
        ' also catches typed text. Blanking raises TextChanged again, but an empty string matches
        ' neither name, so it stops there.
        If ComboBox1.Text.Trim = "node-a.example" Or ComboBox1.Text.Trim = "node-b.example" Then
            ComboBox1.Text = ""
        End If
    End Sub

    Private Sub ComboBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.TextChanged
        If ComboBox1.Text.Trim = "node-a.example" Or ComboBox1.Text.Trim = "node-b.example" Then
            ComboBox1.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Clicking this label switches to network mode and pre-fills the server name from Label16.
    ''' </summary>
    Private Sub Label3_Click(sender As System.Object, e As System.EventArgs) Handles Label3.Click
        RadioButton2.Checked = True
        ComboBox1.Text = Label16.Text
    End Sub

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs) Handles Label4.Click
        RadioButton1.Checked = True

    End Sub

    ''' <summary>
    ''' This label selects RadioButton3 only when acc_server is 2. Otherwise the click does nothing.
    ''' </summary>
    Private Sub Label5_Click(sender As System.Object, e As System.EventArgs) Handles Label5.Click
        If acc_server = 2 Then
            RadioButton3.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' This only acts when acc_server is 2 and ver_net is "2". It sets pc_on_code from whichever of
    ''' RadioButton5, RadioButton6 or RadioButton10 is checked (1, 2 or 3) and checks RadioButton3
    ''' in each case.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If acc_server = 2 And ver_net = "2" Then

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

End Class
