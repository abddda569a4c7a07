' Builds a notification text from the form's controls and sends it as SMS by navigating WebBrowser
' controls to an HTTP send URL. It sends first to the support number, then optionally to up to two
' extra support numbers and to the customer's one or two phones. Each send is followed by the same
' steps: a usage row with the counted message segments goes to the acc_num table, and the archive
' table named by acc_num1 loses its oldest row when large before the message is archived there.
' The sender name, dates, user and table names come from members not declared in this class, and
' TextBox5 holds whichever text is currently being sent.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Runtime.InteropServices.ComTypes

Partial Public Class Form151
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set in smms from Label35 and read again when the customer text is built, so that assignment
    ''' must come before the customer branch.
    ''' </summary>
    Dim kind_t As String
    ''' <summary>
    ''' Serial of the oldest archive row found while trimming, passed to delet_record1_1.
    ''' </summary>
    Dim serr As Integer
#Region "رسالة تنبيه"
    ''' <summary>
    ''' Reads its input only from controls and shared members, so the form must be filled before it
    ''' is called. Every WebBrowser is created up front and is either passed to Release_when_done
    ''' before navigating or disposed in the Else branch of the send it belongs to.
    ''' </summary>
    Public Sub smms()

        ' Any exception ends the method and shows its message. Messages already sent and rows
        ' already written stay, and the remaining recipients are skipped.
        Try
            Dim m1, smsurl, u8, m2 As String
            Dim WebBrowser1 As New WebBrowser
            Dim WebBrowser11 As New WebBrowser
            Dim WebBrowser2 As New WebBrowser
            Dim WB_23 As New WebBrowser
            Dim WebBrowser62 As New WebBrowser

            ' The minute is kept as a string and passed with the hour to For_time, and only after
            ' that is Tdatet read into m4, which every archive row below stores.
            Dim mi As String = Now.Minute
            '------------------------------
            For_time(Now.Hour, mi)


            Dim m4 As String = Tdatet
            '---------------
            send_name = send_name
            '------------------------------
            If Label35.Text = "خدمة مجانية" Then
                kind_t = "مجانية"
            Else
                kind_t = "مأجورة"
            End If

            '-----------------
            m2 = Environment.NewLine
            ' TextBox5 carries the message because the length count and the archive inserts below
            ' read TextBox5 and not a local variable.
            TextBox5.Text = ComboBox3.Text + m2 + "اتصال: " + ToolStripTextBox1.Text.Trim + m2 + dtt1 + "-" + dtt2 + m2 + ComboBox4.Text + " " + m2 + "الخدمة: " + kind_t + " " + m2 + TextBox2.Text.Trim + m2 + TextBox1.Text.Trim + m2 + TextBox7.Text.Trim + m2 + TextBox6.Text.Trim + m2 + TextBox3.Text.Trim + m2 + "نهاية العقد: " + Label15.Text + " " + m2 + ToolStripLabel4.Text
            '-------------ارسال الرسالة الى 
            '1)الدعم
            m1 = Label28.Text
            ' Encoded once here and reused by the two optional support sends, which carry the same
            ' text.
            u8 = Conv_Uni_hex(TextBox5.Text.Trim)
            '-------------
            smsurl = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name + "&mobile=" + m1 + "&message=" + u8 + ""
            ' The browser goes to Release_when_done before Navigate, so it is not disposed by this
            ' method once the request starts.
            Release_when_done(WebBrowser1)
            WebBrowser1.Navigate(smsurl)
            txt_sms_l1 = TextBox5.Text.Trim.Length
            ' The segment count is the trimmed length over 70, rounded up. For example, 150
            ' characters give 150/70 = 2.14, which Ceiling raises to 3.
            txt_sms_l1 = txt_sms_l1 / 70
            '-------------------mosd
            txt_sms_l = System.Math.Ceiling(txt_sms_l1)
            ' Records the send and its segment count in the acc_num table, before the archive
            ' step.
            Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

            '-------------الارشيف
            strSQL2 = "select * from " & acc_num1 & " order by taa02"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSED)

            data_set2 = New DataSet

            data_adapter2.Fill(data_set2)
            ' The test is on the row count minus one, so trimming starts once the table holds 1001
            ' rows. Ordering by taa02 puts the row to delete first.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                ' Only one row is removed per send, so a table already past the limit keeps its
                ' size instead of shrinking.
                serr = data_row2.Item("serial")
                delet_record1_1(acc_num1, "serial", serr)
            End If


            ' The archive row holds the recipient, the text, the time from m4 and the segment
            ' count. It is written after the trim, so the size check sees the table as it was
            ' before this insert.
            Insert_record1_1(acc_num1, "1", miladi_date, m1, TextBox5.Text.Trim, m4, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            '-------------------------رقم الدعم الفني الاضافي
            If bas736 = "1" Then
                ' This number is plain concatenation of two strings, with no country-code
                ' handling.
                m1 = bas244 + rbnumshow
                '-------------ارسال الرسالة الى 
                '1)الدعم
                smsurl = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name + "&mobile=" + m1 + "&message=" + u8 + ""
                Release_when_done(WebBrowser11)
                WebBrowser11.Navigate(smsurl)
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                '-------------------mosd
                txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                ' Each optional recipient repeats the usage record, trim and archive steps, so
                ' every send yields one usage row and one archive row.
                Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                '-------------الارشيف
                strSQL2 = "select * from " & acc_num1 & " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)

                data_set2 = New DataSet

                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    delet_record1_1(acc_num1, "serial", serr)
                End If


                Insert_record1_1(acc_num1, "1", miladi_date, m1, TextBox5.Text.Trim, m4, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            Else
                ' Not needed when the flag is off, so it is disposed here instead of being passed
                ' to Release_when_done.
                WebBrowser11.Dispose()
            End If
            If bas737 = "1" Then
                ' Like the first extra number, this one is concatenated as is.
                m1 = bas734 + bas735
                '-------------ارسال الرسالة الى 
                '1)الدعم
                smsurl = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name + "&mobile=" + m1 + "&message=" + u8 + ""
                Release_when_done(WB_23)
                WB_23.Navigate(smsurl)
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                '-------------------mosd
                txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                '-------------الارشيف
                strSQL2 = "select * from " & acc_num1 & " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)

                data_set2 = New DataSet

                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    delet_record1_1(acc_num1, "serial", serr)
                End If


                Insert_record1_1(acc_num1, "1", miladi_date, m1, TextBox5.Text.Trim, m4, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            Else
                ' Disposed for the same reason as WebBrowser11 when its flag is off.
                WB_23.Dispose()
            End If
            '----------------
            If CheckBox1.Checked = True Then
                '3)العميل

                TextBox5.Text = ""

                ' TextBox5 was just cleared, so for any request type other than these three the
                ' customer text stays empty and the steps below run with it.
                If ComboBox3.Text = "طلب دعم فني" Or ComboBox3.Text = "طلب تدريب" Then
                    TextBox5.Text = "برنامج ليبرا سوفت" + m2 + "نشكر لك تعاملك" + m2 + "فتح اتصال دعم فني رقم: " + ToolStripTextBox1.Text.Trim + m2 + " المتصل: " + TextBox1.Text.Trim + " " + m2 + "الخدمة : " + ComboBox4.Text + " " + m2 + "نوع الخدمة: " + kind_t + " " + m2 + "نهاية العقد: " + Label15.Text + m2 + "طلب العميل: " + TextBox6.Text.Trim + m2 + "سيقوم الدعم الفني بالتواصل معكم قريبا خلال اوقات الدوام" + m2 + "من الساعة 8 ص حتى الساعة 9 مساء" + m2 + "للاستفسار الاتصال على" + m2 + "011 5550100"
                Else
                    If ComboBox3.Text = "طلب تركيب" Then
                        TextBox5.Text = "برنامج ليبرا سوفت" + m2 + "نشكر لك اختيارك برنامج ليبرا للمحاسبة" + m2 + "فتح اتصال تركيب رقم: " + m2 + ToolStripTextBox1.Text.Trim + m2 + "سيقوم الدعم الفني بالتواصل معكم قريبا للاستفسار الاتصال على" + m2 + "011 5550100"

                    End If
                End If
                '-------------
                '------------------------------رقم الهاتف
                If Label29.Text = "السعودية" Then
                    ' Val drops the leading zero before the country code is added. For example,
                    ' 0501234567 becomes 966501234567. The Syrian branch drops it the same way.
                    m1 = "966" & Val(TextBox7.Text.Trim)
                Else
                    If Label29.Text = "سوريا" Then
                        m1 = "963" & Val(TextBox7.Text.Trim)
                    Else
                        ' For other countries the number is used exactly as typed, leading zero
                        ' included.
                        m1 = TextBox7.Text.Trim
                    End If
                End If

                '-------------
                u8 = Conv_Uni_hex(TextBox5.Text.Trim)
                '-------------
                smsurl = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name + "&mobile=" + m1 + "&message=" + u8 + ""
                ' u8 was re-encoded from the customer text just above, so this send carries a
                ' different message from the support sends.
                Release_when_done(WebBrowser2)
                WebBrowser2.Navigate(smsurl)
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                '-------------------mosd
                txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")


                '-------------الارشيف
                strSQL2 = "select * from " & acc_num1 & " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)

                data_set2 = New DataSet

                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    delet_record1_1(acc_num1, "serial", serr)
                End If


                ' The archived recipient is the converted number in m1, not the raw text box.
                Insert_record1_1(acc_num1, "1", miladi_date, m1, TextBox5.Text.Trim, m4, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")


                '============================================================
                If TextBox7.Text.Trim <> Label9.Text AndAlso Label9.Text.Trim <> "" Then


                    '------------------------------رقم الهاتف
                    If Label29.Text = "السعودية" Then
                        ' Reached only when Label9 is non-empty and differs from the trimmed
                        ' TextBox7. Val skips blanks, so Label9 needs no Trim in the Saudi and
                        ' Syrian cases.
                        m1 = "966" & Val(Label9.Text)
                    Else
                        If Label29.Text = "سوريا" Then
                            m1 = "963" & Val(Label9.Text)
                        Else
                            ' As for the first phone, other countries keep the number as written,
                            ' apart from Trim.
                            m1 = Label9.Text.Trim
                        End If
                    End If

                    '-------------
                    u8 = Conv_Uni_hex(TextBox5.Text.Trim)
                    '-------------
                    smsurl = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" + send_name + "&mobile=" + m1 + "&message=" + u8 + ""
                    Release_when_done(WebBrowser62)
                    WebBrowser62.Navigate(smsurl)
                    txt_sms_l1 = TextBox5.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    '-------------------mosd
                    txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                    Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")


                    '-------------الارشيف
                    strSQL2 = "select * from " & acc_num1 & " order by taa02"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSED)

                    data_set2 = New DataSet

                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 1000 Then
                        data_row2 = data_set2.Tables(0).Rows(0)
                        serr = data_row2.Item("serial")
                        delet_record1_1(acc_num1, "serial", serr)
                    End If


                    ' Same archive row as the first customer send, with the second number as
                    ' recipient.
                    Insert_record1_1(acc_num1, "1", miladi_date, m1, TextBox5.Text.Trim, m4, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                Else
                    WebBrowser62.Dispose()
                End If
                '=============================================================
            Else
                ' With the customer box unchecked, neither customer send happens, so both of its
                ' browsers are disposed.
                WebBrowser2.Dispose()
                WebBrowser62.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "تنبيه")
        End Try

    End Sub

#End Region

End Class
