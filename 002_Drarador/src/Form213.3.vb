' Sends a maintenance-report text message through an HTTP GET and logs each send, and saves or
' rewrites a report in table drarador38 as one header row plus one row per grid line. smms builds
' the text in TextBox1 from the form's fields, hex-encodes it with Conv_Uni_hex and Xformat, and
' logs every send with two Insert_record1_1 calls. saave picks the next taa01 number and writes
' the rows, while updatee deletes every row of a given taa01 and writes them again under that
' number. Each SQL helper opens and closes its own connection per call. insert_record001 and
' delet_record1 show and rethrow their errors, so a failed write stops the caller before saved_ok
' is set.
Imports System.Data.SqlClient

Partial Public Class Form213
    Inherits Form

    ''' <summary>
    ''' Does nothing unless bllance_sms is "1". Up to four messages go out: to Label62's number, to
    ''' bas244 &amp; rbnumshow when bas572 is 1, and, when CheckBox7 is checked, to bas244 &amp;
    ''' Val(TextBox4) and to bas244 &amp; Val(Label9). Any exception is caught and ends the
    ''' remaining sends without a message.
    ''' </summary>
    Public Sub smms()
        Try
            If bllance_sms = "1" Then

                send_name = send_name

                Dim tex9 As String
                Dim Tdaw1 As String
                Dim txt_h As String
                Dim URL11 As String
                Dim como As String

                ' Now.Minute is stored as text in como and passed to For_time with the hour.
                ' Tdatet is read only after that call, and Tdaw1 keeps it as the time logged with
                ' every send below.
                como = Now.Minute
                For_time(Now.Hour, como)
                Tdaw1 = Tdatet
                txt_h = System.Environment.NewLine()

                Dim fail_engneer_tel As String
                Dim fail_engneer_tel_pass As String

                ' The two texts differ only in the inquiry line followed by bas571, which is added
                ' when bas571 is not empty. Both end with ToolStripLabel4.Text.
                If bas571 <> "" Then
                    TextBox1.Text = bas569 & txt_h & "تقرير صيانة" & txt_h & TextBox3.Text.Trim & txt_h & "رقم الاتصال: " & TextBox5.Text.Trim & txt_h & "رقم التقرير: " & ToolStripTextBox1.Text.Trim & txt_h & "رقم المستند: " & TextBox11.Text.Trim & txt_h & "الحالة:" & ComboBox5.Text & " " & txt_h & TextBox2.Text.Trim & txt_h & "للاستفسار الاتصال على" & txt_h & bas571 & txt_h & ToolStripLabel4.Text
                Else
                    TextBox1.Text = bas569 & txt_h & "تقرير صيانة" & txt_h & TextBox3.Text.Trim & txt_h & "رقم الاتصال: " & TextBox5.Text.Trim & txt_h & "رقم التقرير: " & ToolStripTextBox1.Text.Trim & txt_h & "رقم المستند: " & TextBox11.Text.Trim & txt_h & "الحالة:" & ComboBox5.Text & " " & txt_h & TextBox2.Text.Trim & txt_h & ToolStripLabel4.Text
                End If
                fail_engneer_tel = Label62.Text
                ' The whole trimmed message becomes four hex digits per character, so the message
                ' field of the URL holds only 0-9 and A-F.
                tex9 = Conv_Uni_hex(TextBox1.Text.Trim)
                ' The sender, number and encoded message go into the query string. send_name and
                ' the number are put in as they stand.
                URL11 = "http://brazilboxtech.com/api/send.aspx?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&language=3&sender=" & send_name & "&mobile=" & fail_engneer_tel & "&message=" & tex9 & ""

                Dim WebBrowser1 As New WebBrowser
                Release_when_done(WebBrowser1)
                ' Navigate issues the request as a GET. Nothing in this method reads the response,
                ' so the logging below runs whether or not the send succeeded.
                WebBrowser1.Navigate(URL11)
                ' The segment count is the trimmed length divided by 70, rounded up. For example,
                ' 150 characters give 150 / 70 = 2.14, so 3, and exactly 70 characters give 1.
                txt_sms_l1 = (TextBox1.Text.Trim.Length)
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)

                ' The first call records the send against acc_num with the segment count. The
                ' second records, against acc_num1, the number, full text, Tdaw1 time and segment
                ' count. Each later send repeats this pair.
                Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                Insert_record1_1(acc_num1, "1", miladi_date, fail_engneer_tel, TextBox1.Text, Tdaw1, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                If bas572 = 1 Then
                    ' The same encoded text tex9 as the first send goes to bas244 followed by
                    ' rbnumshow.
                    fail_engneer_tel_pass = bas244 & rbnumshow
                    fail_engneer_tel = fail_engneer_tel_pass

                    URL11 = "http://brazilboxtech.com/api/send.aspx?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&language=3&sender=" & send_name & "&mobile=" & fail_engneer_tel & "&message=" & tex9 & ""

                    Dim WebBrowser2 As New WebBrowser
                    Release_when_done(WebBrowser2)
                    WebBrowser2.Navigate(URL11)
                    txt_sms_l1 = (TextBox1.Text.Trim.Length)
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)

                    Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                    Insert_record1_1(acc_num1, "1", miladi_date, fail_engneer_tel, TextBox1.Text, Tdaw1, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                End If

                If CheckBox7.Checked = True Then

                    ' This copy is rebuilt without the ToolStripLabel4.Text line, so tex9 is
                    ' recomputed from the new TextBox1 text.
                    TextBox1.Text = ""

                    If bas571 <> "" Then
                        TextBox1.Text = bas569 & txt_h & "تقرير صيانة" & txt_h & TextBox3.Text.Trim & txt_h & "رقم الاتصال: " & TextBox5.Text.Trim & txt_h & "رقم التقرير: " & ToolStripTextBox1.Text.Trim & txt_h & "رقم المستند: " & TextBox11.Text.Trim & txt_h & "الحالة:" & ComboBox5.Text & " " & txt_h & TextBox2.Text.Trim & txt_h & "للاستفسار الاتصال على" & txt_h & bas571
                    Else
                        TextBox1.Text = bas569 & txt_h & "تقرير صيانة" & txt_h & TextBox3.Text.Trim & txt_h & "رقم الاتصال: " & TextBox5.Text.Trim & txt_h & "رقم التقرير: " & ToolStripTextBox1.Text.Trim & txt_h & "رقم المستند: " & TextBox11.Text.Trim & txt_h & "الحالة:" & ComboBox5.Text & " " & txt_h & TextBox2.Text.Trim
                    End If
                    ' Val keeps only the leading number, so leading zeros are lost: "0551234"
                    ' gives 551234, and the number sent is bas244 & "551234". An empty box gives
                    ' 0.
                    fail_engneer_tel = bas244 & Val(TextBox4.Text.Trim)
                    tex9 = Conv_Uni_hex(TextBox1.Text.Trim)
                    URL11 = "http://brazilboxtech.com/api/send.aspx?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&language=3&sender=" & send_name & "&mobile=" & fail_engneer_tel & "&message=" & tex9 & ""

                    Dim WebBrowser5 As New WebBrowser
                    Release_when_done(WebBrowser5)
                    WebBrowser5.Navigate(URL11)
                    txt_sms_l1 = (TextBox1.Text.Trim.Length)
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)

                    Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                    Insert_record1_1(acc_num1, "1", miladi_date, fail_engneer_tel, TextBox1.Text, Tdaw1, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                    ' When TextBox7's trimmed text equals Label9's text, this extra copy is
                    ' skipped.
                    If TextBox7.Text.Trim <> Label9.Text Then

                        fail_engneer_tel_pass = bas244 & Val(Label9.Text)
                        fail_engneer_tel = fail_engneer_tel_pass
                        tex9 = Conv_Uni_hex(TextBox1.Text.Trim)

                        URL11 = "http://brazilboxtech.com/api/send.aspx?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&language=3&sender=" & send_name & "&mobile=" & fail_engneer_tel & "&message=" & tex9 & ""

                        Dim WebBrowser3 As New WebBrowser
                        Release_when_done(WebBrowser3)
                        WebBrowser3.Navigate(URL11)
                        txt_sms_l1 = (TextBox1.Text.Trim.Length)
                        txt_sms_l1 = txt_sms_l1 / 70
                        txt_sms_l = Math.Ceiling(txt_sms_l1)

                        Insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                        Insert_record1_1(acc_num1, "1", miladi_date, fail_engneer_tel, TextBox1.Text, Tdaw1, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                    End If

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Each character becomes its UTF-16 code as four upper-case hex digits: "A" is 65, Hex gives
    ''' "41", padded to "0041". A 10-character message therefore gives 40 hex digits. An empty input
    ''' skips the loop and returns Nothing.
    ''' </summary>
    Function Conv_Uni_hex(ByVal inx As String) As String

        Dim inxx As String

        For ss = 0 To inx.Length - 1
            inxx += Xformat(Hex(AscW(inx(ss))))
        Next

        Return inxx
    End Function

    ''' <summary>
    ''' Left-pads a hex string to four digits. AscW gives at most FFFF, so input from Conv_Uni_hex
    ''' never exceeds four digits, and Case Else only passes four-digit strings through.
    ''' </summary>
    Function Xformat(ByVal xin As String) As Object
        Select Case Len(xin)
            Case 3
                Return "0" & xin
            Case 2
                Return "00" & xin
            Case 1
                Return "000" & xin
            Case Else
                Return xin
        End Select
    End Function

    ''' <summary>
    ''' Sets column t1 to t2 on rows where column t3 equals t4. The values go in as parameters,
    ''' while the table and column names are put into the text directly. Null values are sent as
    ''' empty strings. Errors are shown but not rethrown, unlike insert_record001 and delet_record1.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        ' oCmd only holds the connection, and oCmd1 carries the statement. The Finally closes the
        ' connection whether or not the update ran.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Try

            oCmd.Connection.Open()

            Dim strSQL As String
            strSQL = "update " & table_name & " set " & t1 & " = @value where " & t3 & " = @key"
            Dim oCmd1 As SqlClient.SqlCommand
            oCmd1 = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
            oCmd1.Parameters.AddWithValue("@value", If(t2, ""))
            oCmd1.Parameters.AddWithValue("@key", If(t4, ""))
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4627")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ' Set by saave and updatee once every row is written; the save button goes on only then.
    Dim saved_ok As Boolean

    Sub saave()
        saved_ok = False
        Try
            ' Only the row with the highest taa01 is read. Its number plus one becomes dt1, so 41
            ' gives 42, and an empty table gives 1.
            strSQL2 = "select top 1 * from drarador38 order by taa01 DESC"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim dt1 As String
            If kk2 >= 0 Then

                data_row2 = data_set2.Tables(0).Rows(kk2)

                dt1 = Val(data_row2("taa01"))
                ' dt1 is text, but + with a number adds numerically under VB's conversion, so "41"
                ' becomes 42, not "411".
                dt1 = dt1 + 1
            Else
                dt1 = 1
            End If
            ' In the header row, position 39 holds "1" and the form's fields fill positions 2 to
            ' 56, with the rest left empty. Grid rows use the same position 39 for "2" or "3".
            insert_record001("drarador38", dt1, ToolStripLabel4.Text, TextBox5.Text.Trim, TextBox11.Text.Trim, Label56.Text, Label57.Text, TextBox6.Text.Trim, TextBox3.Text.Trim,
           TextBox4.Text.Trim, Label38.Text, Label37.Text, Label52.Text, Label59.Text, vist_kind11, vist_kind, Label35.Text, Label1.Text, Label9.Text, Label46.Text, Label34.Text, Label47.Text, Label50.Text, Label21.Text,
            Label32.Text, Label16.Text, Label15.Text, Label19.Text, Label43.Text, Label41.Text, Label40.Text, dtt1, rte2, chh7, "", "", "", "", "", "1", "", "", "", "", "", TextBox7.Text.Trim, TextBox2.Text.Trim, rep_end, TextBox14.Text.Trim, Label60.Text, ComboBox2.Text,
            save_d, save_t, rte3, save_t1, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim),
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "")

            ' Every grid row is saved except the new-row placeholder.
            du2 = DataGridView2.Rows.Count - 1
            For v = 0 To du2
                If DataGridView2.Rows(v).IsNewRow Then Continue For

                ' A checkbox cell counts as 1 only when its value is True. Unchecked or empty
                ' cells give 0.
                If DataGridView2.Rows(v).Cells("Column2").Value = True Then
                    ch35 = 1
                Else
                    ch35 = 0
                End If
                If DataGridView2.Rows(v).Cells("Column3").Value = True Then
                    ch36 = 1
                Else
                    ch36 = 0
                End If
                If DataGridView2.Rows(v).Cells("Column4").Value = True Then
                    ch37 = 1
                Else
                    ch37 = 0

                End If
                ' Each DataGridView2 row carries taa01 dt1, Column1 in position 34, the three
                ' flags in positions 35 to 37, Column5 in 38, and "2" in position 39.
                insert_record001("drarador38", dt1,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", DataGridView2.Rows(v).Cells("Column1").Value, ch35, ch36, ch37, DataGridView2.Rows(v).Cells("Column5").Value, "2",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "")
            Next
            ' Each DataGridView1 row carries "3" at position 39, then Column10, the three flags
            ' and Column14 in positions 40 to 44, so they don't overlap DataGridView2's positions.
            du1 = DataGridView1.Rows.Count - 1
            For m = 0 To du1
                If DataGridView1.Rows(m).IsNewRow Then Continue For

                If DataGridView1.Rows(m).Cells("Column11").Value = True Then
                    ch41 = 1
                Else
                    ch41 = 0
                End If
                If DataGridView1.Rows(m).Cells("Column12").Value = True Then
                    ch42 = 1
                Else
                    ch42 = 0
                End If
                If DataGridView1.Rows(m).Cells("Column13").Value = True Then
                    ch43 = 1
                Else
                    ch43 = 0

                End If
                insert_record001("drarador38", dt1,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "3", DataGridView1.Rows(m).Cells("Column10").Value, ch41, ch42, ch43, DataGridView1.Rows(m).Cells("Column14").Value,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "")
            Next

            ' Reached only after the header and every grid row were written. A failing insert
            ' rethrows into the Catch below, leaving saved_ok False.
            saved_ok = True
            MsgBox("تم اضافة التقرير بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception

            ' Rows written before the failing insert stay in the table, since each insert commits
            ' on its own connection.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")

        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row of exactly 100 values. The statement names no columns, so t1 to t100 are
    ''' matched to the table's columns by order.
    ''' </summary>
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                         ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                         ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String,
                         ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String,
                         ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String,
                         ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
                         ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                         ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String,
                         ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String,
                         ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String,
                         ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                         ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                         ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String,
                         ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String,
                         ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String,
                         ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String,
                         ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                         ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String,
                         ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String,
                         ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String,
                         ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String,
                         ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
                         ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String,
                         ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                  t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                                  t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                                  t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                                  t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
                                  t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        ' The placeholders run from @t1 to @t100, one per value and in the same order as the
        ' values array.
        Dim placeholders(values.Length - 1) As String
        For idx = 0 To values.Length - 1
            placeholders(idx) = "@t" & (idx + 1)
        Next

        Dim strSQL As String
        strSQL = "insert into " & table_name & " values ( " & String.Join(",", placeholders) & ")"

        Dim oCmd1 As SqlClient.SqlCommand
        oCmd1 = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        For idx = 0 To values.Length - 1
            ' A Nothing value is sent as an empty string.
            oCmd1.Parameters.AddWithValue(placeholders(idx), If(values(idx), ""))
        Next

        Try

            ' The connection is opened only after the command is built, and the Finally closes it
            ' on success and on failure.
            oCmd.Connection.Open()

            oCmd1.ExecuteNonQuery()

        Catch ex As Exception

            ' The error is shown here and rethrown, so the caller stops before its next insert.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4626")
            Throw

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites report t1: all its rows are deleted first, then the header and grid rows are
    ''' inserted again under the same number, laid out exactly as saave writes them. The delete must
    ''' come first, or it would also remove the rows just inserted.
    ''' </summary>
    Sub updatee(t1 As Integer)
        saved_ok = False
        Try
            ' If the delete fails, delet_record1 shows its error and rethrows, so nothing is
            ' inserted and the Catch below shows a second message.
            delet_record1("drarador38", "taa01", t1)
            insert_record001("drarador38", t1, ToolStripLabel4.Text, TextBox5.Text.Trim, TextBox11.Text.Trim, Label56.Text, Label57.Text, TextBox6.Text.Trim, TextBox3.Text.Trim,
           TextBox4.Text.Trim, Label38.Text, Label37.Text, Label52.Text, Label59.Text, vist_kind11, vist_kind, Label35.Text, Label1.Text, Label9.Text, Label46.Text, Label34.Text, Label47.Text, Label50.Text, Label21.Text,
            Label32.Text, Label16.Text, Label15.Text, Label19.Text, Label43.Text, Label41.Text, Label40.Text, dtt1, rte2, chh7, "", "", "", "", "", "1", "", "", "", "", "", TextBox7.Text.Trim, TextBox2.Text.Trim, rep_end, TextBox14.Text.Trim, Label60.Text, ComboBox2.Text,
            save_d, save_t, rte3, save_t1, Val(TextBox8.Text.Trim), Val(TextBox9.Text.Trim),
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "")

            ' Grid rows carry "2" or "3" in position 39, as in saave.
            du2 = DataGridView2.Rows.Count - 1
            For v = 0 To du2
                If DataGridView2.Rows(v).IsNewRow Then Continue For

                If DataGridView2.Rows(v).Cells("Column2").Value = True Then
                    ch35 = 1
                Else
                    ch35 = 0
                End If
                If DataGridView2.Rows(v).Cells("Column3").Value = True Then
                    ch36 = 1
                Else
                    ch36 = 0
                End If
                If DataGridView2.Rows(v).Cells("Column4").Value = True Then
                    ch37 = 1
                Else
                    ch37 = 0

                End If
                insert_record001("drarador38", t1,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", DataGridView2.Rows(v).Cells("Column1").Value, ch35, ch36, ch37, DataGridView2.Rows(v).Cells("Column5").Value, "2",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "")
            Next
            du1 = DataGridView1.Rows.Count - 1
            For m = 0 To du1
                If DataGridView1.Rows(m).IsNewRow Then Continue For

                If DataGridView1.Rows(m).Cells("Column11").Value = True Then
                    ch41 = 1
                Else
                    ch41 = 0
                End If
                If DataGridView1.Rows(m).Cells("Column12").Value = True Then
                    ch42 = 1
                Else
                    ch42 = 0
                End If
                If DataGridView1.Rows(m).Cells("Column13").Value = True Then
                    ch43 = 1
                Else
                    ch43 = 0

                End If
                insert_record001("drarador38", t1,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "3", DataGridView1.Rows(m).Cells("Column10").Value, ch41, ch42, ch43, DataGridView1.Rows(m).Cells("Column14").Value,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "")
            Next

            ' Set only when the delete and every insert succeeded. They commit separately, so a
            ' failure part way through leaves only the rows already written.
            saved_ok = True
            MsgBox("تم تعديل التقرير بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")

        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the table where column t1 equals t2. Errors are shown and rethrown.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        ' The key is passed as a parameter, and a Nothing key is sent as an empty string. The
        ' table and column names go into the text directly.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim strSQL As String
        strSQL = "delete from " & table_name & " where " & t1 & " = @value "

        Dim oCmd1 As SqlClient.SqlCommand
        oCmd1 = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@value", If(t2, ""))

        Try

            oCmd.Connection.Open()

            oCmd1.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
            Throw

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
