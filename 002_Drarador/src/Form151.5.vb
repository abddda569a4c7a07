' Sends a call card as a text message, and stores, edits and reloads call cards in libraa03. smms3
' builds the message from the card's controls and hex-encodes it with Conv_Uni_hex and Xformat. It
' then opens the send address in a WebBrowser once for each recipient, and after each send it logs
' a count row and a message row, trimming the message log once it holds more than 1000 rows. saave
' and updatee write a card through insert_record001. updatee first deletes the old row through
' delet_record1 and wraps both steps in sqlTrans, which both helpers use while it is set. lod_card
' reads a card back into the same controls, and the ComboBox3 and ComboBox4 handlers keep the free
' or paid label in step.
Imports System.Data.SqlClient
Partial Public Class Form151
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' insert_record001 clears this at its start and sets it on any exception. That method shows
    ''' its own error and does not rethrow, so saave and updatee read this flag to learn whether the
    ''' insert worked.
    ''' </summary>
    Private rec_insert_failed As Boolean
    ''' <summary>
    ''' Plays the same role for delet_record1. delet_record1_1 never touches it.
    ''' </summary>
    Private rec_delete_failed As Boolean
    ''' <summary>
    ''' While set, insert_record001 and delet_record1 run on this transaction's connection.
    ''' </summary>
    Private sqlTrans As SqlTransaction

    ''' <summary>
    ''' Sends up to five texts in this order: the main one to Label28, one to bas244 &amp; rbnumshow
    ''' when bas736 is "1", one to bas734 &amp; bas735 when bas737 is "1", and, with CheckBox1
    ''' checked, a customer text to TextBox7 and possibly a second one to Label9. After every send
    ''' the same log-and-trim block runs.
    ''' </summary>
    Sub smms3()

        ' Any exception ends the remaining sends and shows its message. Texts already started and rows
        ' already logged stay.
        Try

            Dim wb As New WebBrowser
            Dim wb1 As New WebBrowser
            Dim WC As New WebBrowser
            Dim wc1 As New WebBrowser
            Dim wb2 As New WebBrowser
            Dim WC2 As New WebBrowser
            Dim wc3 As New WebBrowser
            Dim minn As String
            minn = Now.Minute
            Call For_time(Now.Hour, minn)
            Dim datett As String
            datett = Tdatet
            Dim bd As String
            Dim url As String
            Dim tt_date_1 As String
            tt_date_1 = send_name3
            ' Only the exact free-service text counts as free. Any other Label35 text, including
            ' the paid text set by ComboBox4's handler or text the handler never changed, is sent
            ' as paid.
            If Label35.Text = "خدمة مجانية" Then
                kind_t = "مجانية"
            Else
                kind_t = "مأجورة"
            End If
            Dim enter As String
            enter = Environment.NewLine
            ' TextBox5 is overwritten with the composed message, one field per line. Its trimmed
            ' text is what the first three sends encode, measure and log.
            TextBox5.Text = ComboBox3.Text & enter & "اتصال: " & ToolStripTextBox1.Text.Trim & enter & dtt1 & "-" & dtt2 & enter & ComboBox4.Text & " " & enter & "الخدمة: " & kind_t & " " & enter & TextBox2.Text.Trim & enter & TextBox1.Text.Trim & enter & TextBox7.Text.Trim & enter & TextBox6.Text.Trim & enter & TextBox3.Text.Trim & enter & "نهاية العقد: " & Label15.Text & " " & enter & ToolStripLabel4.Text
            bd = Label28.Text
            Dim tt2 As String
            ' tt2 is encoded once and reused by the bas736 and bas737 sends, because TextBox5 does
            ' not change until the customer branch.
            tt2 = Conv_Uni_hex(TextBox5.Text.Trim)
            ' The message needs no escaping in the address, because Conv_Uni_hex produces only the
            ' characters 0-9 and A-F.
            url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & tt_date_1 & "&mobile=" & bd & "&message=" & tt2 & ""
            wb.Navigate(url)
            Release_when_done(wb)
            txt_sms_l1 = TextBox5.Text.Trim.Length

            ' The segment count is the text length divided by 70 and rounded up by Math.Ceiling,
            ' so 70 characters give 1 and 140 give 2.
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = Math.Ceiling(txt_sms_l1)
            ' This first insert adds a row to acc_num3 holding the segment count, both dates and
            ' the user. The insert after the trim logs the recipient, the text and the segment
            ' count in acc_num13.
            Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
            strSQL2 = "select * from " + acc_num13 + " order by taa02"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' The whole acc_num13 table is loaded in taa02 order and kk2 is its last row index.
            ' kk2 >= 1000 therefore means 1001 or more rows. In that case only the first row in
            ' taa02 order is deleted, by its serial, so a table far over the limit shrinks by just
            ' one row per send.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                serr = data_row2("serial")
                Call delet_record1_1(acc_num13, "serial", serr)
            End If
            ' The log row records bd, the number this text was just sent to.
            Call Insert_record1_1(acc_num13, "1", miladi_date, bd, TextBox5.Text.Trim, datett, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            If bas736 = "1" Then
                ' bd now holds the second recipient, so the count and log rows below record this
                ' number.
                bd = bas244 & rbnumshow
                url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & tt_date_1 & "&mobile=" & bd & "&message=" & tt2 & ""
                wb1.Navigate(url)
                Release_when_done(wb1)
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)
                Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " + acc_num13 + " order by taa02"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2("serial")
                    Call delet_record1_1(acc_num13, "serial", serr)
                End If
                Call Insert_record1_1(acc_num13, "1", miladi_date, bd, TextBox5.Text.Trim, datett, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            End If
            If bas737 = "1" Then
                ' This is the third recipient, built the same way from bas734 and bas735. The log
                ' rows below again carry this bd.
                bd = bas734 & bas735
                url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & tt_date_1 & "&mobile=" & bd & "&message=" & tt2 & ""
                wb2.Navigate(url)
                Release_when_done(wb2)
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)
                Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " + acc_num13 + " order by taa02"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2("serial")
                    Call delet_record1_1(acc_num13, "serial", serr)
                End If
                Call Insert_record1_1(acc_num13, "1", miladi_date, bd, TextBox5.Text.Trim, datett, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            End If
            ' The customer text is rebuilt in TextBox5, so afterwards the form shows it in place
            ' of the internal message. Only the support or training requests and the installation
            ' request get a body. With any other ComboBox3 value the text stays empty for the
            ' sends below.
            If CheckBox1.Checked = True Then
                TextBox5.Text = ""
                If ComboBox3.Text = "طلب دعم فني" Or ComboBox3.Text = "طلب تدريب" Then
                    TextBox5.Text = "برنامج ليبرا سوفت" & enter & "نشكر لك تعاملك" & enter & "فتح اتصال دعم فني رقم: " & ToolStripTextBox1.Text.Trim & enter & " المتصل: " & TextBox1.Text.Trim & " " & enter & "الخدمة : " & ComboBox4.Text & " " & enter & "نوع الخدمة: " & kind_t & " " & enter & "نهاية العقد: " & Label15.Text & enter & "طلب العميل: " & TextBox6.Text.Trim & enter & "سيقوم الدعم الفني بالتواصل معكم قريبا خلال اوقات الدوام" & enter & "من الساعة 8 ص حتى الساعة 9 مساء" & enter & "للاستفسار الاتصال على" & enter & "011 5550100"
                ElseIf ComboBox3.Text = "طلب تركيب" Then
                    TextBox5.Text = "برنامج ليبرا سوفت" & enter & "نشكر لك اختيارك برنامج ليبرا للمحاسبة" & enter & "فتح اتصال تركيب رقم: " & enter & ToolStripTextBox1.Text.Trim & enter & "سيقوم الدعم الفني بالتواصل معكم قريبا للاستفسار الاتصال على" & enter & "011 5550100"
                End If


                ' Val drops a leading zero, so a local number typed as 05... is sent as 9665....
                ' The Syria branch drops it the same way.
                If Label29.Text = "السعودية" Then
                    bd = "966" & Val(TextBox7.Text.Trim)
                ElseIf Label29.Text = "سوريا" Then
                    bd = "963" & Val(TextBox7.Text.Trim)
                Else
                    bd = TextBox7.Text.Trim
                End If

                Dim tt1 As String
                ' tt1 is encoded again because TextBox5 now holds the customer text rather than
                ' the text in tt2.
                tt1 = Conv_Uni_hex(TextBox5.Text.Trim)
                url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & tt_date_1 & "&mobile=" & bd & "&message=" & tt1 & ""
                WC.Navigate(url)
                Release_when_done(WC)
                txt_sms_l1 = TextBox5.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)
                Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " + acc_num13 + " order by taa02"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2("serial")
                    Call delet_record1_1(acc_num13, "serial", serr)
                End If
                Call Insert_record1_1(acc_num13, "1", miladi_date, bd, TextBox5.Text.Trim, datett, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                ' Label9, a second customer number, gets the same text only when it is non-empty
                ' and differs from TextBox7. The comparison trims TextBox7 but not Label9, so a
                ' Label9 with stray spaces counts as different.
                If TextBox7.Text.Trim <> Label9.Text AndAlso Label9.Text.Trim <> "" Then
                    If Label29.Text = "السعودية" Then
                        bd = "966" & Val(Label9.Text)
                    ElseIf Label29.Text = "سوريا" Then
                        bd = "963" & Val(Label9.Text)
                    Else
                        bd = Label9.Text.Trim
                    End If


                    tt1 = Conv_Uni_hex(TextBox5.Text.Trim)
                    url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & tt_date_1 & "&mobile=" & bd & "&message=" & tt1 & ""
                    wc3.Navigate(url)
                    Release_when_done(wc3)
                    txt_sms_l1 = TextBox5.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)
                    Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                    strSQL2 = "select * from " + acc_num13 + " order by taa02"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 1000 Then
                        data_row2 = data_set2.Tables(0).Rows(0)
                        serr = data_row2("serial")
                        Call delet_record1_1(acc_num13, "serial", serr)
                    End If
                    Call Insert_record1_1(acc_num13, "1", miladi_date, bd, TextBox5.Text.Trim, datett, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "تنبيه")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2, on the CSED database that the send
    ''' log uses. The table and column are spliced into the SQL text and only the value is a
    ''' parameter, with Nothing sent as "". It opens its own connection every time, ignores
    ''' sqlTrans, and reports a failure only by message box, so smms3 goes on to insert its log row
    ''' either way.
    ''' </summary>
    Sub delet_record1_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' ِاشعار حذف القيد
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSED)
        Dim cmd1 As String
        cmd1 = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim kmd1 As SqlClient.SqlCommand
        kmd1 = New SqlClient.SqlCommand(cmd1, oCmd.Connection)
        kmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            kmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4640")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Encodes each UTF-16 code unit as four uppercase hex digits: AscW gives the code, Hex gives
    ''' its digits and Xformat pads them. For example "A" is 65, Hex gives "41" and padding gives
    ''' "0041", while U+0627 gives "0627". A character outside the basic plane is two code units and
    ''' so becomes two groups. An empty input leaves the result Nothing, which adds nothing to the
    ''' address.
    ''' </summary>
    Function Conv_Uni_hex(ByVal inx As String) As String
        Dim i As Integer 'متغير للعد
        For i = 0 To inx.Length - 1
            Conv_Uni_hex += Xformat(Hex(AscW(inx.Chars(i))))
        Next
    End Function


    ''' <summary>
    ''' Left-pads a hex string with zeros to four digits. Four digits pass through unchanged, which
    ''' covers every value AscW returns for a Char, up to FFFF.
    ''' </summary>
    Function Xformat(ByVal xin As String)
        Xformat = xin
        Select Case Len(xin)
            Case Is = 3
                Xformat = "0" & xin
            Case Is = 2
                Xformat = "00" & xin
            Case Is = 1
                Xformat = "000" & xin
        End Select

    End Function

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Puts the length of the request text in Label45, and in Label46 the number of 70-character
    ''' parts it needs. The early exit applies only on the first pass, while zz2 is 0. Traced: 0 to
    ''' 70 characters give 1. 71 gives 2, because one pass leaves 1, which is under 70. 140 gives 2,
    ''' because two passes reach 0. 150 gives 3, going 80 then 10. Above zero this equals the length
    ''' divided by 70 and rounded up, but empty text still shows 1.
    ''' </summary>
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try
            Label45.Text = TextBox6.Text.Length
            Dim zz As Integer
            Dim zz1 As Integer
            Dim zz2 As Integer

            zz = Val(Label45.Text)
            zz1 = 0
            zz2 = 0
            Do
                If (zz <= 70 And zz2 = 0) Then
                    zz1 = zz1 + 1
                    Exit Do
                End If
                zz = zz - 70
                zz1 = zz1 + 1
                If zz = 0 Then
                    Exit Do
                End If
                If zz < 70 Then
                    zz1 = zz1 + 1
                    Exit Do
                Else
                    ' zz2 counts full 70-character chunks after the first one; its bound in the
                    ' Loop While only caps the loop.
                    zz2 = zz2 + 1
                End If
            Loop While zz2 <= 10000000

            Label46.Text = zz1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4759")
        End Try


    End Sub

    ''' <summary>
    ''' Changing the request type recomputes the free or paid label by running ComboBox4's handler.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ComboBox4_SelectedIndexChanged(sender, e)
    End Sub
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click


    End Sub
    Sub saave()
        Try

            ' The next card number is one above the highest taa01, and an empty table starts at 1.
            ' hh is a String, so Val turns the stored key into a number and hh + 1 adds
            ' numerically; for example "41" becomes 42.
            strSQL2 = "select top 1 * from libraa03 order by taa01 DESC"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim hh As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                hh = Val(data_row2("taa01"))
                hh = hh + 1
            Else
                hh = 1
            End If

            ' The arguments map by position to taa01 through taa29, as lod_card reads them back.
            ' t1 is the key, t23 (read back as case_open) is "1", t29 is the ComboBox4 service,
            ' and t30 onward are empty strings. The success message appears only when
            ' insert_record001 left its failure flag clear.
            Call insert_record001("libraa03", hh, dtt1, ToolStripLabel4.Text, TextBox1.Text.Trim, dtt2, TextBox2.Text.Trim, TextBox7.Text.Trim, ComboBox1.Text, TextBox6.Text.Trim, TextBox3.Text.Trim, Label1.Text, Label16.Text, Label9.Text, Label21.Text, Label15.Text, Label19.Text, Label37.Text, ComboBox2.Text, dtt4, dtt5, dtt6, ComboBox3.Text, "1", Label29.Text, Label34.Text, Label32.Text, Label35.Text, Label38.Text, ComboBox4.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            If Not rec_insert_failed Then
                MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")
        End Try
    End Sub
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim xxx As New SqlClient.SqlCommand("", oCmd.Connection)
        ' The flag is reset before each attempt, so it reflects only this call.
        rec_insert_failed = False
        Try
            If sqlTrans IsNot Nothing Then
                xxx.Connection = sqlTrans.Connection
                xxx.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If

            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names As New List(Of String)
            For k As Integer = 1 To vals.Length
                names.Add("@t" & k)
                xxx.Parameters.AddWithValue("@t" & k, If(vals(k - 1), ""))
            Next
            xxx.CommandText = "insert into " + table_name + " values ( " & String.Join(",", names) & ")"
            xxx.ExecuteNonQuery()
        Catch ex As Exception
            rec_insert_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Setting sqlTrans here, before the helper calls, is what moves both helpers onto cn and into
    ''' one transaction.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Dim cn As New SqlConnection(CSUD)
        Try
            cn.Open()
            sqlTrans = cn.BeginTransaction()
            ' Editing replaces the card. The row with key t1 is deleted and a new one inserted
            ' under the same key, so every column is rewritten from the form. Both run in one
            ' transaction, so a failed insert brings the deleted row back.
            Call delet_record1("libraa03", "taa01", t1)
            ' Unlike saave, this call passes case_open, as lod_card loaded it, in t23 and
            ' user_name in t30.
            Call insert_record001("libraa03", t1, dtt1, ToolStripLabel4.Text, TextBox1.Text.Trim, dtt2, TextBox2.Text.Trim, TextBox7.Text.Trim, ComboBox1.Text, TextBox6.Text.Trim, TextBox3.Text.Trim, Label1.Text, Label16.Text, Label9.Text, Label21.Text, Label15.Text, Label19.Text, Label37.Text, ComboBox2.Text, dtt4, dtt5, dtt6, ComboBox3.Text, case_open, Label29.Text, Label34.Text, Label32.Text, Label35.Text, Label38.Text, ComboBox4.Text.Trim, user_name, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' The helpers catch their own errors, so a failed step shows only through its flag,
            ' and either failure rolls back both steps. Deleting a key that has no row affects
            ' nothing and is not a failure, so the insert still commits a new card under that key.
            If Not rec_delete_failed And Not rec_insert_failed Then
                sqlTrans.Commit()
                MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Else
                sqlTrans.Rollback()
            End If

        Catch ex As Exception
            'ِاشعار
            If sqlTrans IsNot Nothing Then sqlTrans.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        Finally
            ' sqlTrans is cleared in Finally so that later calls to the helpers open their own
            ' connections instead of using a finished transaction.
            sqlTrans = Nothing
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like delet_record1_1 but on the CSUD database. It joins sqlTrans while that is set and
    ''' reports failure through rec_delete_failed as well as the message box. updatee passes an
    ''' Integer key, which becomes the string t2.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        ' ِاشعار حذف القيد
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim cmd1 As String
        cmd1 = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim kmd1 As SqlClient.SqlCommand
        kmd1 = New SqlClient.SqlCommand(cmd1, oCmd.Connection)
        kmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        ' The flag is reset before each attempt, so updatee sees only this delete's outcome.
        rec_delete_failed = False

        Try
            If sqlTrans IsNot Nothing Then
                kmd1.Connection = sqlTrans.Connection
                kmd1.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            kmd1.ExecuteNonQuery()

        Catch ex As Exception
            rec_delete_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the service label Label35, which is saved in taa27, as Form211 does: a phone or internet
    ''' service is free; otherwise an open contract (Label19) makes it free and an ended one paid.
    ''' With no contract shown, the label keeps its text.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' The checks run in order, so a phone or internet service is free whatever the contract
        ' says.
        If ComboBox4.Text = "هاتف" Then
            Label35.Text = "خدمة مجانية"
            Label35.ForeColor = System.Drawing.Color.DarkGreen
            Exit Sub
        ElseIf ComboBox4.Text = "انترنيت" Then
            Label35.Text = "خدمة مجانية"
            Label35.ForeColor = System.Drawing.Color.DarkGreen
            Exit Sub
        ElseIf Label19.Text = "عقد مفتوح" Then
            Label35.Text = "خدمة مجانية"
            Label35.ForeColor = System.Drawing.Color.DarkGreen
            Exit Sub
        ElseIf Label19.Text = "عقد منتهي" Then
            Label35.Text = "خدمة ماجورة"
            Label35.ForeColor = System.Drawing.Color.Red
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens call t1 from libraa03 into the card, column for column as saave writes it, and puts the
    ''' form in edit mode (boi "o"); case_open comes back from taa23. A number with no row leaves
    ''' the new card that Load has just set up.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try
            strSQL3 = "select * from libraa03 where taa01 = @taa01 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' The key is sent as a string parameter, and taa01 values are compared against it.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", CStr(t1))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' With one row per key, the last row is the only row.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                boi = "o"
                ' Val drops anything that is not numeric, so a stored "41" shows as 41. bba keeps
                ' the same number.
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = ToolStripTextBox1.Text
                ' A DBNull column makes its assignment throw. The catch below shows the error and
                ' leaves the controls filled up to that column.
                ToolStripLabel4.Text = data_row3.Item("taa03")
                ToolStripLabel5.Visible = False
                DateTimePicker1.Text = data_row3.Item("taa02")
                DateTimePicker2.Text = data_row3.Item("taa05")
                dooo1 = "1"
                TextBox1.Text = data_row3.Item("taa04")
                dooo1 = "1"
                TextBox2.Text = data_row3.Item("taa06")
                TextBox7.Text = data_row3.Item("taa07")
                ComboBox1.Text = data_row3.Item("taa08")
                TextBox6.Text = data_row3.Item("taa09")
                TextBox3.Text = data_row3.Item("taa10")
                Label1.Text = data_row3.Item("taa11")
                Label16.Text = data_row3.Item("taa12")
                Label9.Text = data_row3.Item("taa13")
                Label21.Text = data_row3.Item("taa14")
                Label15.Text = data_row3.Item("taa15")
                Label19.Text = data_row3.Item("taa16")
                ' Contract text other than the two known values leaves the Label19 and Label15
                ' colours as they were.
                If data_row3.Item("taa16") = "عقد مفتوح" Then
                    Label19.ForeColor = Color.DarkGreen
                    Label15.ForeColor = Color.DarkGreen
                ElseIf data_row3.Item("taa16") = "عقد منتهي" Then
                    Label19.ForeColor = Color.Red
                    Label15.ForeColor = Color.Red
                End If
                Label37.Text = data_row3.Item("taa17")
                ComboBox2.Text = data_row3.Item("taa18")
                ' Setting ComboBox3 fires its handler, which runs ComboBox4's handler with the
                ' labels loaded so far.
                ComboBox3.Text = data_row3.Item("taa22")
                ' case_open is kept so that updatee writes the same open state back into taa23.
                case_open = Val(data_row3.Item("taa23"))
                Label29.Text = data_row3.Item("taa24")
                Label34.Text = data_row3.Item("taa25")
                Label32.Text = data_row3.Item("taa26")
                Label38.Text = data_row3.Item("taa28")
                ComboBox4.Text = data_row3.Item("taa29")
                ' Set after ComboBox4, whose change handler would otherwise recompute it.
                Label35.Text = data_row3.Item("taa27")
                If Label35.Text = "خدمة مجانية" Then
                    Label35.ForeColor = Color.DarkGreen
                Else
                    Label35.ForeColor = Color.Red
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

End Class
