' Handles the receipt-voucher screen's notices and saves. c_ssma builds Arabic text-message
' wording for a new ("s") or edited ("u") receipt and sends it by HTTP GET to up to three customer
' mobiles and one internal number. It logs every send in two tables. Each request uses a throwaway
' WebBrowser from New_sender, which Sender_done disposes once the reply page loads. Label21_Click
' checks the cost centre, document number and cash account before it shows the confirmation panel.
' The insert_record methods each write one positional row through a parameterized command that
' uses the shared oCmd field for its connection.
Imports System.Math
Imports System.Management
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every insert_record method: each call replaces it with a new command whose
    ''' Connection that call opens and closes.
    ''' </summary>
    Dim oCmd As SqlCommand
    Dim s As Integer
    Dim com As String

    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' When checked, c_ssma sends the customer copies of the receipt text.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Sends the receipt notices. t1 picks the wording ("s" new receipt, "u" edited receipt), t2 is
    ''' both the customer lookup key and the name shown in the text, t3 the amount, t4 the voucher
    ''' number and t5 the account. Customer copies go out only when CheckBox1 is checked. The
    ''' internal copy goes out when bas593 is "1", whatever the checkbox says. Any exception is
    ''' caught at the end, which stops the remaining sends without a message.
    ''' </summary>
    Sub c_ssma(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        Dim as_id As String

        Try


            ' Ax holds the WebBrowser of the latest send. It is replaced for each message, and
            ' earlier controls are disposed through Sender_done.
            Dim Ax As System.Windows.Forms.WebBrowser
            Dim str1 As String
            Dim str2 As String
            Dim str4 As String

            ' The current hour and minute are handed to For_time before Tdatet is read into h46,
            ' the time value stored with every logged message below.
            Dim h413 As String = Now.Minute
            Call For_time(Now.Hour, h413)
            Dim h46 As String = Tdatet
            send_name = send_name

            Dim nl As String = System.Environment.NewLine
            '-----------------------------------------------------
            If t1 = "s" Then
                ' str4 is the internal notice sent later to the bas593 number. It puts amount t3,
                ' voucher number t4, account t5 and customer t2 each on its own line.
                str4 = "تم استلام مبلغ" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 + nl + "في حساب" + nl + t5 + nl + "من العميل" + nl + t2

            ElseIf t1 = "u" Then
                ' Same layout with edited-receipt wording. If t1 is neither "s" nor "u", str4 and
                ' str2 stay Nothing.
                str4 = "تم تعديل استلام مبلغ" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 + nl + "في حساب" + nl + t5 + nl + "من العميل" + nl + t2

            End If
            '-----------------------------------------------------
            If t1 = "s" Then
                ' str2 is the customer copy. The header bas586, working hours bas587 and enquiry
                ' line bas588 are added in these four patterns; any other mix adds each field that
                ' is set.
                If bas586 = "" And bas587 = "" And bas588 = "" Then
                    str2 = "نشكر لكم سدادكم مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4
                ElseIf bas586 <> "" And bas587 = "" And bas588 = "" Then
                    str2 = bas586 + nl + "نشكر لكم سدادكم مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4

                ElseIf bas586 <> "" And bas587 <> "" And bas588 = "" Then
                    str2 = bas586 + nl + "نشكر لكم سدادكم مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 _
                    + nl + "أوقات الدوام: " + bas587
                ElseIf bas586 <> "" And bas587 <> "" And bas588 <> "" Then
                    str2 = bas586 + nl + "نشكر لكم سدادكم مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 _
                    + nl + "أوقات الدوام: " + bas587 + nl + "للاستفسار: " + bas588
                Else
                    ' Fallback for the remaining mixes. For example, with only bas587 set there is
                    ' no header, then the body, then the working-hours line; with only bas588 set
                    ' the body is followed by the enquiry line.
                    str2 = If(bas586 <> "", bas586 + nl, "") + "نشكر لكم سدادكم مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 _
                    + If(bas587 <> "", nl + "أوقات الدوام: " + bas587, "") + If(bas588 <> "", nl + "للاستفسار: " + bas588, "")
                End If
            ElseIf t1 = "u" Then
                ' The edited-receipt wording follows the same patterns.
                If bas586 = "" And bas587 = "" And bas588 = "" Then
                    str2 = "تم تعديل استلام مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4
                ElseIf bas586 <> "" And bas587 = "" And bas588 = "" Then
                    str2 = bas586 + nl + "تم تعديل استلام مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4

                ElseIf bas586 <> "" And bas587 <> "" And bas588 = "" Then
                    str2 = bas586 + nl + "تم تعديل استلام مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 _
                    + nl + "أوقات الدوام: " + bas587
                ElseIf bas586 <> "" And bas587 <> "" And bas588 <> "" Then
                    str2 = bas586 + nl + "تم تعديل استلام مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 _
                    + nl + "أوقات الدوام: " + bas587 + nl + "للاستفسار: " + bas588
                Else
                    str2 = If(bas586 <> "", bas586 + nl, "") + "تم تعديل استلام مبلغ:" + nl + t3 + nl + "بسند قبض رقم:" + nl + t4 _
                    + If(bas587 <> "", nl + "أوقات الدوام: " + bas587, "") + If(bas588 <> "", nl + "للاستفسار: " + bas588, "")
                End If
            End If
            '---------------------------------------------------------------------
            If CheckBox1.Checked = True Then
                '****************************************
                strSQL13 = "select * from treetable where acom = @acom"
                ' Looks up the customer by acom = t2; If(t2, "") keeps a Nothing name from
                ' becoming a null parameter.
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_adapter13.SelectCommand.Parameters.AddWithValue("@acom", If(t2, ""))
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                ' kk13 is the index of the last matching row, so with several matches the last one
                ' is used; it is -1 when none match, and then no customer copy is sent.
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 >= 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    ' trea18, trea19 and trea20 each enable one of mob1, mob2 and mob3. They are
                    ' checked independently, so one receipt can send up to three customer
                    ' messages, each logged on its own.
                    If data_row13("trea18") = 1 Then
                        as_id = CStr(data_row13("mob1"))
                        ' A blank number skips this phone without sending or logging anything.
                        If as_id.Trim <> "" Then
                            ' The text is passed through Conv_Uni_hex. Every query value is then
                            ' escaped with Uri.EscapeDataString, so spaces, '&' or Arabic letters
                            ' cannot split the query string.
                            str1 = Conv_Uni_hex(str2)
                            Dim str As String = "http://brazilboxtech.com/api/send.aspx?username=YOUR_USERNAME&password=YOUR_PASSWORD&language=3&sender=" + Uri.EscapeDataString(If(send_name, "")) + "&mobile=" + Uri.EscapeDataString(as_id) + "&message=" + Uri.EscapeDataString(If(str1, "")) + ""
                            ' Navigate only starts the request. The method goes on to log the send
                            ' without waiting for or checking the reply.
                            Ax = New_sender()
                            Ax.Navigate(str)
                            ' The count is str2.Length divided by 70 and passed through Ceiling;
                            ' the original text is measured, not the converted str1. Example: 140
                            ' characters give 2.
                            txt_sms_l1 = str2.Length
                            txt_sms_l1 = txt_sms_l1 / 70
                            txt_sms_l = Ceiling(txt_sms_l1)
                            ' Logs the send to the acc_num table with the count as the fifth
                            ' value. This happens whether or not the request later succeeds.
                            Call Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date,
                   "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                            ' Keeps the acc_num1 message log bounded. Rows are read in taa02
                            ' order, and when there are at least 1001 (kk2 is Count - 1), the
                            ' first one is deleted by serial before the new row is added. Only one
                            ' row is removed per send, so a table already above that size does not
                            ' shrink.
                            strSQL2 = "select * from " & acc_num1 & " order by taa02"
                            data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                            data_set2 = New DataSet
                            data_adapter2.Fill(data_set2)
                            kk2 = data_set2.Tables(0).Rows.Count - 1
                            If kk2 >= 1000 Then
                                data_row2 = data_set2.Tables(0).Rows(0)
                                Call delet_record1_1(acc_num1, "serial", CStr(data_row2("serial")))
                            End If
                            ' Logs the recipient, the full customer text, time h46 and the count
                            ' in acc_num1.
                            Call Insert_record1_1(acc_num1, "1", miladi_date, as_id, str2, h46,
                               Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                        End If
                    End If
99991:              If data_row13("trea19") = 1 Then
                        ' Same send, count and log steps as for mob1, here for mob2 when trea19 is
                        ' 1.
                        as_id = CStr(data_row13("mob2"))
                        If as_id.Trim <> "" Then
                            str1 = Conv_Uni_hex(str2)
                            Dim str As String = "http://brazilboxtech.com/api/send.aspx?username=YOUR_USERNAME&password=YOUR_PASSWORD&language=3&sender=" + Uri.EscapeDataString(If(send_name, "")) + "&mobile=" + Uri.EscapeDataString(as_id) + "&message=" + Uri.EscapeDataString(If(str1, "")) + ""
                            Ax = New_sender()
                            Ax.Navigate(str)
                            txt_sms_l1 = str2.Length
                            txt_sms_l1 = txt_sms_l1 / 70
                            txt_sms_l = Ceiling(txt_sms_l1)
                            Call Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date,
                    "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                            strSQL2 = "select * from " & acc_num1 & " order by taa02"
                            data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                            data_set2 = New DataSet
                            data_adapter2.Fill(data_set2)
                            kk2 = data_set2.Tables(0).Rows.Count - 1
                            If kk2 >= 1000 Then
                                data_row2 = data_set2.Tables(0).Rows(0)
                                Call delet_record1_1(acc_num1, "serial", CStr(data_row2("serial")))
                            End If
                            Call Insert_record1_1(acc_num1, "1", miladi_date, as_id, str2, h46,
                               Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                        End If
                    End If
99992:              If data_row13("trea20") = 1 Then
                        ' Same steps again for mob3 when trea20 is 1.
                        as_id = CStr(data_row13("mob3"))
                        If as_id.Trim <> "" Then
                            str1 = Conv_Uni_hex(str2)
                            Dim str As String = "http://brazilboxtech.com/api/send.aspx?username=YOUR_USERNAME&password=YOUR_PASSWORD&language=3&sender=" + Uri.EscapeDataString(If(send_name, "")) + "&mobile=" + Uri.EscapeDataString(as_id) + "&message=" + Uri.EscapeDataString(If(str1, "")) + ""
                            Ax = New_sender()
                            Ax.Navigate(str)
                            txt_sms_l1 = str2.Length
                            txt_sms_l1 = txt_sms_l1 / 70
                            txt_sms_l = Ceiling(txt_sms_l1)
                            Call Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date,
                    "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                            strSQL2 = "select * from " & acc_num1 & " order by taa02"
                            data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                            data_set2 = New DataSet
                            data_adapter2.Fill(data_set2)
                            kk2 = data_set2.Tables(0).Rows.Count - 1
                            If kk2 >= 1000 Then
                                data_row2 = data_set2.Tables(0).Rows(0)
                                Call delet_record1_1(acc_num1, "serial", CStr(data_row2("serial")))
                            End If
                            Call Insert_record1_1(acc_num1, "1", miladi_date, as_id, str2, h46,
                               Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
            End If
99993:      If bas593 = "1" Then
                ' The internal number gets str4, not the customer text str2.
                as_id = bas244 & rbnumshow 'To whom ?
                str1 = Conv_Uni_hex(str4)
                ' A blank number ends the method, so nothing is sent or logged for the internal
                ' copy.
                If as_id.Trim = "" Then
                    Exit Sub
                End If
                Dim st78 As String = "http://brazilboxtech.com/api/send.aspx?username=YOUR_USERNAME&password=YOUR_PASSWORD&language=3&sender=" + Uri.EscapeDataString(If(send_name, "")) + "&mobile=" + Uri.EscapeDataString(as_id) + "&message=" + Uri.EscapeDataString(If(str1, "")) + ""
                Ax = New_sender()
                Ax.Navigate(st78)
                ' Counted, logged and trimmed like the customer copies, but based on str4's
                ' length.
                txt_sms_l1 = str4.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Ceiling(txt_sms_l1)
                Call Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date,
                    "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " & acc_num1 & " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    Call delet_record1_1(acc_num1, "serial", CStr(data_row2("serial")))
                End If
                Call Insert_record1_1(acc_num1, "1", miladi_date, as_id, str4, h46,
                                   Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Gives each send its own WebBrowser with Sender_done attached. The control is not placed on
    ''' the form, so it lives only until it is disposed.
    ''' </summary>
    Private Function New_sender() As System.Windows.Forms.WebBrowser
        Dim w As New System.Windows.Forms.WebBrowser
        AddHandler w.DocumentCompleted, AddressOf Sender_done
        Return w
    End Function
    Private Sub Sender_done(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        ' sender is the WebBrowser whose page finished loading. Disposing it here releases the
        ' control made in New_sender once the gateway's reply has arrived.
        DirectCast(sender, System.Windows.Forms.WebBrowser).Dispose()
    End Sub
    ''' <summary>
    ''' Checks the voucher before it is added and, if every check passes, shows the confirmation
    ''' panel GroupBox6; no save happens here. Each failed check shows a message, focuses the
    ''' relevant field where there is one, and exits.
    ''' </summary>
    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        If demo1 = 1 Then


            ' When demo1 is 1, c_dem("bond2") runs first. If tajw is then "d", the add and menu
            ' controls are disabled, GroupBox23 is shown and no further checks run.
            Call c_dem("bond2")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Exit Sub
            End If
        End If
        If ComboBox19.Text.Trim <> "" Then
            Try

                ' A cost centre name matching an mklfa row with mklfa8 = 0 is refused; otherwise
                ' mklfa() is called. A query error shows a message but does not stop the checks
                ' that follow.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", Me.ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                Call mklfa()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2911")
            End Try
        End If
        Try
            If TextBox9.Text.Trim <> "" Then
                ' The document number in TextBox9 must not already be used in bond2.bon12. The
                ' message names the bnumber of the last matching row.
                strSQL2 = "select * from bond2 where bon12 = @bon12 "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bon12", Me.TextBox9.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    MsgBox(Val(data_row2("bnumber")) & " الرجاء التحقق من رقم المستند لانه مستخدم في السند رقم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox9.Select()
                    TextBox9.Focus()
                    Exit Sub
                End If
            ElseIf TextBox9.Text.Trim = "" And ttranim = "rr" Then
                MsgBox("الرجاء كتابة رقم المستند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox9.Select()
                TextBox9.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4091")
        End Try
        ' The cash account in TextBox3 is required in every case.
        If TextBox3.Text.Trim = "" Then
            MsgBox("الرجاء ادخال حساب النقدية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox3.Select()
            TextBox3.Focus()
            Exit Sub
        End If
        ' All checks passed: the add prompt is shown on GroupBox6 and Button8 gets the focus.
        DataGrid1.Focus()
        Label21.Enabled = True
        ToolStripMenuItem01.Enabled = True
        GroupBox6.Visible = True
        GroupBox6.BringToFront()
        Label52.Text = "هل تريد بالتأكيد إضافة هذا السند"
        Button8.Select()
    End Sub
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                       ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                       ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                       ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
                       ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                       ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String,
                       ByVal t34 As String, ByVal t35 As String)
        '35
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5," & _
                            "@t6,@t7,@t8,@t9,@t10," & _
                            "@t11,@t12,@t13,@t14,@t15," & _
                            "@t16,@t17,@t18,@t19,@t20," & _
                            "@t21,@t22,@t23,@t24,@t25," & _
                            "@t26,@t27,@t28,@t29,@t30," & _
                            "@t31,@t32,@t33,@t34,@t35)"

        ' oCmD2 runs on oCmd's connection; oCmd itself carries no SQL and only holds that
        ' connection.
        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18,
                                  t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35}
        For i As Integer = 0 To values.Length - 1
            ' Parameters are named @t1 onward in the order of the values array. A Nothing argument
            ' is bound as an empty string, so no value goes in as NULL.
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            ' An error shows a message and returns, and Finally closes the connection either way.
            ' The caller gets no sign that the insert failed.
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1708")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub
    ''' <summary>
    ''' Six-value variant on CSUD. t1 and t3 arrive as Integer and are turned into text by CStr, so
    ''' all six are bound as strings; for example, 5 goes in as "5".
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String,
                    ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5," & _
                            "@t6)"
        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {CStr(t1), t2, CStr(t3), t4, t5, t6}
        For i As Integer = 0 To values.Length - 1
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4108")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub
    ''' <summary>
    ''' 33-value variant on CSUD. Apart from the value count and the message caption, it works like
    ''' insert_record1.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                      ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                      ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                      ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
                      ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                      ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        '33
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5," & _
                            "@t6,@t7,@t8,@t9,@t10," & _
                            "@t11,@t12,@t13,@t14,@t15," & _
                            "@t16,@t17,@t18,@t19,@t20," & _
                            "@t21,@t22,@t23,@t24,@t25," & _
                            "@t26,@t27,@t28,@t29,@t30," & _
                            "@t31,@t32,@t33)"
        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18,
                                  t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        For i As Integer = 0 To values.Length - 1
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1709")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub
    ''' <summary>
    ''' Five-value variant that writes through CSQD instead of CSUD.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5)"
        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {t1, t2, t3, t4, t5}
        For i As Integer = 0 To values.Length - 1
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4109")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub
    ''' <summary>
    ''' Thirteen-value variant, also on CSQD.
    ''' </summary>
    Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
        ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5,@t6,@t7," & _
                            "@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13}
        For i As Integer = 0 To values.Length - 1
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4110")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub

    ''' <summary>
    ''' 34-value variant on CSUD, with the same null-to-empty binding and close-in-Finally steps.
    ''' </summary>
    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                      ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
                       ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String,
                       ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
                       ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
                       ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        '34

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values ( " & _
                            "@t1,@t2,@t3,@t4,@t5," & _
                            "@t6,@t7,@t8,@t9,@t10," & _
                            "@t11,@t12,@t13,@t14,@t15," & _
                            "@t16,@t17,@t18,@t19,@t20," & _
                            "@t21,@t22,@t23,@t24,@t25," & _
                            "@t26,@t27,@t28,@t29,@t30," & _
                            "@t31,@t32,@t33,@t34)"
        Dim oCmD2 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18,
                                  t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        For i As Integer = 0 To values.Length - 1
            oCmD2.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        '------------------------------------------------
        Try
            oCmd.Connection.Open()
            oCmD2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1710")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
        '------------------------------------------------
    End Sub
End Class
