' Sends a support-call summary as SMS through an HTTP API and keeps a per-account send log. smms2
' builds the text in TextBox5 from the form's fields, encodes it with Conv_Uni_hex and puts the
' result in the query string of a WebBrowser navigation, once per recipient. After each send it
' writes a usage row to the table named by acc_num2 and a message row to the table named by
' acc_num12, first removing one row from the latter once it holds more than 1000. Extra copies go
' to other numbers when bas736 or bas737 is "1", and when CheckBox1 is ticked a customer-facing
' message replaces TextBox5 and goes to the customer's number and, if different, a second one.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Object
Imports System.Math
Imports System.Drawing.Printing
Imports System.Printing
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Drawing.Drawing2D
Imports System.Threading.Thread
Partial Public Class Form151
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each send block works on shared values (the table names, data_set2, txt_sms_l, the dates)
    ''' rather than locals, so each block overwrites what the previous one left; the order is
    ''' summary, bas736 copy, bas737 copy, then the customer message.
    ''' </summary>
    Sub smms2()
        Try
            ' With As New, each name gets its own WebBrowser; Navigate returns before the request
            ' finishes, so each send uses a separate browser instead of navigating one that may
            ' still be loading.
            Dim ServicesViewer, ServicesViewer1, ServicesViewer2, ServicesViewer22, ServicesViewer3 As New WebBrowser
            Dim ch, ch1 As String
            Dim num1 As String
            Dim nn, ttt As String
            nn = Now.Minute
            ' Tdatet is read right after For_time is given the current hour and minute; ttt is the
            ' time value stored with every message row below.
            Call For_time(Now.Hour, nn)
            ttt = Tdatet
            send_name2 = send_name2

            ' kind_t is "free" only when Label35 shows exactly the free-service text; any other
            ' text, including an empty label, counts as paid.
            If Label35.Text = "خدمة مجانية" Then
                kind_t = "مجانية"
            Else
                kind_t = "مأجورة"
            End If
            ch1 = Environment.NewLine
            ' The summary puts one field per line: request type, call number, the dtt1-dtt2 range,
            ' service, free or paid, the four text boxes, contract end and the toolbar label.
            TextBox5.Text = ComboBox3.Text + ch1 + "اتصال: " + ToolStripTextBox1.Text.Trim + ch1 + dtt1 + "-" + dtt2 + ch1 + ComboBox4.Text + " " + ch1 + "الخدمة: " + kind_t + " " + ch1 + TextBox2.Text.Trim + ch1 + TextBox1.Text.Trim + ch1 + TextBox7.Text.Trim + ch1 + TextBox6.Text.Trim + ch1 + TextBox3.Text.Trim + ch1 + "نهاية العقد: " + Label15.Text + " " + ch1 + ToolStripLabel4.Text
            num1 = Label28.Text
            ' The URL carries the Conv_Uni_hex form of the text, not the raw text, and ch is
            ' reused for both copies below because TextBox5 does not change until the customer
            ' branch.
            ch = Conv_Uni_hex(TextBox5.Text.Trim)
            Release_when_done(ServicesViewer)
            ServicesViewer.Navigate("https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name2 + "&mobile=" + num1 + "&message=" + ch + "")
            txt_sms_l1 = TextBox5.Text.Trim.Length
            ' The unit count is the trimmed length divided by 70 and rounded up: 150 characters
            ' gives 150 / 70 ≈ 2.14, recorded as 3 units in both log rows.
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = Math.Ceiling(txt_sms_l1)
            ' The usage row goes in before the message log is trimmed, so a failure in the trim
            ' query still leaves the usage recorded.
            Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
            strSQL2 = "select * from " + acc_num12 + " order by taa02"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the row count minus one, so the trim starts at 1001 rows, not 1000.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Only the row with the lowest taa02 is deleted, one per send, and the insert that
            ' follows adds one back: a table at 1001 rows drops to 1000 and returns to 1001, so it
            ' stays at that size rather than shrinking.
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                serr = data_row2.Item("serial")
                Call delet_record1_1(acc_num12, "serial", serr)
            End If

            Call Insert_record1_1(acc_num12, "1", miladi_date, num1, TextBox5.Text.Trim, ttt, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            If bas736 = "1" Then
                ' The copy goes to bas244 joined with rbnumshow; the text and unit count are the
                ' same as the first send.
                num1 = bas244 + rbnumshow
                Release_when_done(ServicesViewer1)
                ServicesViewer1.Navigate("https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name2 + "&mobile=" + num1 + "&message=" + ch + "")
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)
                Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " + acc_num12 + " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    Call delet_record1_1(acc_num12, "serial", serr)
                End If

                Call Insert_record1_1(acc_num12, "1", miladi_date, num1, TextBox5.Text.Trim, ttt, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            End If
            If bas737 = "1" Then
                ' A second copy goes to bas734 joined with bas735, logged the same way as the
                ' first.
                num1 = bas734 + bas735
                Release_when_done(ServicesViewer22)
                ServicesViewer22.Navigate("https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name2 + "&mobile=" + num1 + "&message=" + ch + "")
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)
                Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " + acc_num12 + " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    Call delet_record1_1(acc_num12, "serial", serr)
                End If

                Call Insert_record1_1(acc_num12, "1", miladi_date, num1, TextBox5.Text.Trim, ttt, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            End If
            ' When ticked, TextBox5 is cleared and rebuilt as a message to the customer, so the
            ' summary text shown on the form is replaced.
            If CheckBox1.Checked = True Then
                TextBox5.Text = ""
                ' Support and training requests get the call number, caller, service, service
                ' type, contract end and the request; installation requests get a shorter text.
                ' Any other ComboBox3 value leaves TextBox5 empty, and the steps below still run
                ' with that empty text, logging 0 units.
                If ComboBox3.Text = "طلب دعم فني" Or ComboBox3.Text = "طلب تدريب" Then
                    TextBox5.Text = "برنامج المدار" + ch1 + "نشكر لك تعاملك" + ch1 + "فتح اتصال دعم فني رقم: " + ToolStripTextBox1.Text.Trim + ch1 + " المتصل: " + TextBox1.Text.Trim + " " + ch1 + "الخدمة : " + ComboBox4.Text + " " + ch1 + "نوع الخدمة: " + kind_t + " " + ch1 + "نهاية العقد: " + Label15.Text + ch1 + "طلب العميل: " + TextBox6.Text.Trim + ch1 + "سيقوم الدعم الفني بالتواصل معكم قريبا خلال اوقات الدوام" + ch1 + "من الساعة 8 ص حتى الساعة 9 مساء" + ch1 + "للاستفسار الاتصال على" + ch1 + "011 5550100"
                Else
                    If ComboBox3.Text = "طلب تركيب" Then
                        TextBox5.Text = "برنامج المدار" + ch1 + "نشكر لك اختيارك برنامج المدار للمحاسبة" + ch1 + "فتح اتصال تركيب رقم: " + ch1 + ToolStripTextBox1.Text.Trim + ch1 + "سيقوم الدعم الفني بالتواصل معكم قريبا للاستفسار الاتصال على" + ch1 + "011 5550100"
                    End If
                End If

                If Label29.Text = "السعودية" Then
                    ' Val turns the digits into a number, which drops leading zeros: "0501234567"
                    ' becomes 501234567 and the result is "966501234567". The Syrian branch
                    ' drops leading zeros the same way.
                    num1 = "966" & Val(TextBox7.Text.Trim)
                Else
                    If Label29.Text = "سوريا" Then
                        num1 = "963" & Val(TextBox7.Text.Trim)
                    Else
                        ' For countries other than Saudi Arabia and Syria the number is sent
                        ' exactly as typed, with no prefix added and leading zeros kept.
                        num1 = TextBox7.Text.Trim
                    End If
                End If

                ' The text is encoded again because TextBox5 now holds the customer message, not
                ' the summary.
                ch = Conv_Uni_hex(TextBox5.Text.Trim)
                Release_when_done(ServicesViewer2)
                ServicesViewer2.Navigate("https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name2 + "&mobile=" + num1 + "&message=" + ch + "")
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)
                Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " + acc_num12 + " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    Call delet_record1_1(acc_num12, "serial", serr)
                End If

                Call Insert_record1_1(acc_num12, "1", miladi_date, num1, TextBox5.Text.Trim, ttt, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                ' Label9 is a second customer number; it is skipped when blank or equal to
                ' TextBox7's number, so the same number is not sent the message twice.
                If TextBox7.Text.Trim <> Label9.Text AndAlso Label9.Text.Trim <> "" Then
                    If Label29.Text = "السعودية" Then
                        num1 = "966" & Val(Label9.Text)
                    Else
                        If Label29.Text = "سوريا" Then
                            num1 = "963" & Val(Label9.Text)
                        Else
                            num1 = Label9.Text.Trim
                        End If
                    End If


                    ch = Conv_Uni_hex(TextBox5.Text.Trim)
                    Release_when_done(ServicesViewer3)
                    ServicesViewer3.Navigate("https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name2 + "&mobile=" + num1 + "&message=" + ch + "")
                    txt_sms_l1 = TextBox5.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)
                    Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                    strSQL2 = "select * from " + acc_num12 + " order by taa02"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 1000 Then
                        data_row2 = data_set2.Tables(0).Rows(0)
                        serr = data_row2.Item("serial")
                        Call delet_record1_1(acc_num12, "serial", serr)
                    End If

                    Call Insert_record1_1(acc_num12, "1", miladi_date, num1, TextBox5.Text.Trim, ttt, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If

        Catch ex As Exception
            ' Any exception, such as a failed query, ends the method at that point: sends already
            ' navigated and rows already inserted stay, and the remaining recipients get nothing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "تنبيه")
        End Try
    End Sub
End Class
