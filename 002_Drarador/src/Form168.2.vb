' Sends a support report as SMS through an HTTP gateway, logs each send in the database, and loads
' the form's starting data. smms2 and smms3 run the same steps and differ only in the sender value
' and the two tables they write to. Each send builds its text in TextBox16, hex-encodes it with
' Conv_Uni_hex, which pads each character code through Xformat, and then opens the gateway URL in
' a new WebBrowser. It then stores a usage row and a log row, first dropping the oldest log row
' when the log is full, and uses delet_record1_1 for that removal. On load the form fills its
' employee list, then opens a card or a contact chosen from shared numbers set elsewhere.
Partial Public Class Form168
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel

    ''' <summary>
    ''' One color table is given to the renderers of both tool strips on load, so the two strips
    ''' share a color scheme.
    ''' </summary>
    Private mnuColoring As New MenuColoring

    ''' <summary>
    ''' Texts the report to the technician number in Label43, then, when CheckBox7 is checked, a
    ''' customer version to TextBox2 and to Label34. Each send writes a row to acc_num2 and a log
    ''' row to acc_num12. Any exception ends the method with its message, so every later send and log
    ''' row is skipped.
    ''' </summary>
    Sub smms2()
        Try
            Dim PWD1, mssg, hexMessage, l, telm, dnt As String
            ' For_time is called with the current hour and minute, and Tdatet is read right after
            ' it; that one value, l, goes into every log row this call writes.
            Dim min As String = DateAndTime.Now.Minute
            Call For_time(Hour(Now), min)
            l = Tdatet
            PWD1 = send_name2
            dnt = Environment.NewLine
            ' TextBox16 is the working buffer, and every send and log row reads it back trimmed,
            ' so it must be set before each encoding.
            TextBox16.Text = ""
            TextBox16.Text = TextBox3.Text.Trim & dnt & "الاتصال:" & TextBox5.Text.Trim & dnt & "تقرير الدعم الفني:" & ToolStripTextBox1.Text.Trim & dnt & "الحالة: " & ComboBox1.Text & dnt & TextBox7.Text.Trim & dnt & ToolStripLabel4.Text

            telm = Label43.Text

            ' Each character becomes four hex digits, for example "A" gives AscW 65, then Hex
            ' "41", then "0041".
            hexMessage = Conv_Uni_hex(TextBox16.Text.Trim)
            ' The message carries only hex digits, so it needs no URL escaping, but the sender and
            ' mobile values are joined as they are.
            Dim UrlBase77 As String = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3" & "&sender=" & PWD1 & "&mobile=" & telm & "&message=" & hexMessage
            ' A new WebBrowser is made for each send, and Navigate issues the gateway request, so
            ' the request is not waited on before the database rows are written.
            Dim ie As New WebBrowser
            Release_when_done(ie)
            ie.Navigate(UrlBase77)
            ' The part count is the trimmed length over 70, rounded up, for example 150 characters
            ' gives 150 / 70 = 2.14, then 3.
            txt_sms_l1 = TextBox16.Text.Trim.Length
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = Math.Ceiling(txt_sms_l1)

            ' The usage row in acc_num2 records the part count just computed, so its numbers
            ' follow the length of this message.
            Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

            strSQL2 = "select * from " & acc_num12 & " order by taa02"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, so the trim below runs once the log holds 1001 rows or
            ' more.
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' Only the first row by taa02 is removed, found by its serial. A log of 1001 rows
            ' drops to 1000, and the insert below brings it back to 1001.
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                serr = data_row2("serial")
                Call delet_record1_1(acc_num12, "serial", serr)
            End If

            ' The log row stores the recipient, the sent text, the time from For_time and the part
            ' count.
            Call Insert_record1_1(acc_num12, "1", miladi_date, telm, TextBox16.Text.Trim, l, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            If CheckBox7.Checked = True Then
                ' The customer text is longer than the technician text, so the parts are counted
                ' again from it below.
                TextBox16.Text = "برنامج نجم للأنظمة" & dnt & "نشكر لك تعاملك" & dnt & TextBox3.Text.Trim & dnt & "رقم الاتصال:" & TextBox5.Text.Trim & dnt & "رقم تقرير الدعم الفني:" & ToolStripTextBox1.Text.Trim & dnt & "الحالة: " & ComboBox1.Text & dnt & TextBox7.Text.Trim & dnt & "للاستفسار الاتصال على" & dnt & "011 5550100"

                ' Val drops a leading zero, so "0512345678" becomes "966512345678". The Syria
                ' branch keeps TextBox2 as typed, and so does any other country.
                If Label44.Text = "السعودية" Then
                    telm = "966" & Val(TextBox2.Text.Trim)
                ElseIf Label44.Text = "سوريا" Then
                    telm = "963" & TextBox2.Text.Trim
                Else
                    telm = TextBox2.Text.Trim
                End If

                hexMessage = Conv_Uni_hex(TextBox16.Text.Trim)
                Dim UrlBase771 As String = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3" & "&sender=" & PWD1 & "&mobile=" & telm & "&message=" & hexMessage
                Dim ie2 As New WebBrowser
                Release_when_done(ie2)
                ie2.Navigate(UrlBase771)
                txt_sms_l1 = TextBox16.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)

                Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                strSQL2 = "select * from " & acc_num12 & " order by taa02"

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2("serial")
                    Call delet_record1_1(acc_num12, "serial", serr)
                End If

                Call Insert_record1_1(acc_num12, "1", miladi_date, telm, TextBox16.Text.Trim, l, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                ' The second customer number is used only when it is not blank and differs from
                ' TextBox2. TextBox2 is trimmed here but Label34 is not.
                If TextBox2.Text.Trim <> Label34.Text AndAlso Label34.Text.Trim <> "" Then

                    If Label44.Text = "السعودية" Then
                        telm = "966" & Val(Label34.Text)
                    ElseIf Label44.Text = "سوريا" Then
                        ' Unlike TextBox2 above, Label34 goes through Val for Syria too, so
                        ' "0912345678" becomes "963912345678".
                        telm = "963" & Val(Label34.Text)
                    Else
                        telm = Label34.Text.Trim
                    End If

                    hexMessage = Conv_Uni_hex(TextBox16.Text.Trim)
                    Dim UrlBase772 As String = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3" & "&sender=" & PWD1 & "&mobile=" & telm & "&message=" & hexMessage
                    Dim ie7 As New WebBrowser
                    Release_when_done(ie7)
                    ie7.Navigate(UrlBase772)
                    txt_sms_l1 = TextBox16.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)

                    Call Insert_record1_1(acc_num2, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                    strSQL2 = "select * from " & acc_num12 & " order by taa02"

                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                    data_set2 = New DataSet()
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    If kk2 >= 1000 Then
                        data_row2 = data_set2.Tables(0).Rows(0)
                        serr = data_row2("serial")
                        Call delet_record1_1(acc_num12, "serial", serr)
                    End If

                    Call Insert_record1_1(acc_num12, "1", miladi_date, telm, TextBox16.Text.Trim, l, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                End If

            End If

        Catch ex As Exception
            ' An error in any send, query or insert shows its message here, and the rest of the
            ' sends are not done.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same steps as smms2, with the technician send, the optional customer sends and the
    ''' trimmed log, but uses send_name3 as sender and writes to acc_num3 and acc_num13.
    ''' </summary>
    Sub smms3()

        Try
            Dim PWD1, mssg, hexMessage, l, telm, dnt As String
            Dim min As String = DateAndTime.Now.Minute
            Call For_time(Hour(Now), min)
            l = Tdatet
            PWD1 = send_name3
            dnt = Environment.NewLine
            TextBox16.Text = ""
            TextBox16.Text = TextBox3.Text.Trim & dnt & "الاتصال:" & TextBox5.Text.Trim & dnt & "تقرير الدعم الفني:" & ToolStripTextBox1.Text.Trim & dnt & "الحالة: " & ComboBox1.Text & dnt & TextBox7.Text.Trim & dnt & ToolStripLabel4.Text

            telm = Label43.Text

            hexMessage = Conv_Uni_hex(TextBox16.Text.Trim)
            Dim UrlBase77 As String = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3" & "&sender=" & PWD1 & "&mobile=" & telm & "&message=" & hexMessage
            Dim ie As New WebBrowser
            Release_when_done(ie)
            ie.Navigate(UrlBase77)
            txt_sms_l1 = TextBox16.Text.Trim.Length
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = Math.Ceiling(txt_sms_l1)

            ' The usage row goes to acc_num3 and the log rows to acc_num13, which is what keeps
            ' this method's counts apart from smms2's.
            Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

            strSQL2 = "select * from " & acc_num13 & " order by taa02"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' The same one-row trim as in smms2 keeps acc_num13 at about 1001 rows.
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                serr = data_row2("serial")
                Call delet_record1_1(acc_num13, "serial", serr)
            End If

            Call Insert_record1_1(acc_num13, "1", miladi_date, telm, TextBox16.Text.Trim, l, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            If CheckBox7.Checked = True Then
                TextBox16.Text = "برنامج نجم للأنظمة" & dnt & "نشكر لك تعاملك" & dnt & TextBox3.Text.Trim & dnt & "رقم الاتصال:" & TextBox5.Text.Trim & dnt & "رقم تقرير الدعم الفني:" & ToolStripTextBox1.Text.Trim & dnt & "الحالة: " & ComboBox1.Text & dnt & TextBox7.Text.Trim & dnt & "للاستفسار الاتصال على" & dnt & "011 5550100"

                If Label44.Text = "السعودية" Then
                    telm = "966" & Val(TextBox2.Text.Trim)
                ElseIf Label44.Text = "سوريا" Then
                    telm = "963" & TextBox2.Text.Trim
                Else
                    telm = TextBox2.Text.Trim
                End If

                hexMessage = Conv_Uni_hex(TextBox16.Text.Trim)
                Dim UrlBase771 As String = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3" & "&sender=" & PWD1 & "&mobile=" & telm & "&message=" & hexMessage
                Dim ie2 As New WebBrowser
                Release_when_done(ie2)
                ie2.Navigate(UrlBase771)
                txt_sms_l1 = TextBox16.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = Math.Ceiling(txt_sms_l1)

                Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                strSQL2 = "select * from " & acc_num13 & " order by taa02"

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2("serial")
                    Call delet_record1_1(acc_num13, "serial", serr)
                End If

                Call Insert_record1_1(acc_num13, "1", miladi_date, telm, TextBox16.Text.Trim, l, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                ' As in smms2, a blank Label34 or one equal to the trimmed TextBox2 gets no third
                ' message.
                If TextBox2.Text.Trim <> Label34.Text AndAlso Label34.Text.Trim <> "" Then
                    If Label44.Text = "السعودية" Then
                        telm = "966" & Val(Label34.Text)
                    ElseIf Label44.Text = "سوريا" Then
                        telm = "963" & Val(Label34.Text)
                    Else
                        telm = Label34.Text.Trim
                    End If

                    hexMessage = Conv_Uni_hex(TextBox16.Text.Trim)
                    Dim UrlBase772 As String = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3" & "&sender=" & PWD1 & "&mobile=" & telm & "&message=" & hexMessage
                    Dim ie7 As New WebBrowser
                    Release_when_done(ie7)
                    ie7.Navigate(UrlBase772)
                    txt_sms_l1 = TextBox16.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)

                    Call Insert_record1_1(acc_num3, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")

                    strSQL2 = "select * from " & acc_num13 & " order by taa02"

                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
                    data_set2 = New DataSet()
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    If kk2 >= 1000 Then
                        data_row2 = data_set2.Tables(0).Rows(0)
                        serr = data_row2("serial")
                        Call delet_record1_1(acc_num13, "serial", serr)
                    End If

                    Call Insert_record1_1(acc_num13, "1", miladi_date, telm, TextBox16.Text.Trim, l, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the rows whose column t1 equals t2. Only the value is a parameter; the table and
    ''' column names are joined into the SQL text.
    ''' </summary>
    Sub delet_record1_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSED)

        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "

        ' oCmd only supplies the connection, and obj runs the delete on it, so opening and closing
        ' oCmd.Connection is what obj needs.
        Dim obj As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' A Nothing value becomes an empty string, so the query then matches rows whose column is
        ' empty.
        obj.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            Dim rowaffected As Integer = 0
            rowaffected = CInt(obj.ExecuteNonQuery())
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4642")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the result in the function's own name. An empty input leaves it Nothing, which adds
    ''' nothing when joined into the URL. "Hi" gives "00480069".
    ''' </summary>
    Function Conv_Uni_hex(ByVal inx As String) As String
        Dim I As Integer

        For I = 0 To inx.Length - 1
            ' AscW works on single UTF-16 units, so a character outside the basic plane comes out
            ' as two four-digit groups.
            Conv_Uni_hex += Xformat(Hex(AscW(inx.Chars(I))))
        Next
    End Function

    ''' <summary>
    ''' Left-pads a hex string to four digits. Hex of a code from AscW has one to four digits, so
    ''' longer input is returned unchanged.
    ''' </summary>
    Function Xformat(ByVal xin As String)
        Dim XX As Object
        XX = xin

        Select Case Len(xin)

            Case 3
                XX = "0" & xin
            Case 2
                XX = "00" & xin
            Case 1
                XX = "000" & xin

        End Select

        Return XX

    End Function

    ''' <summary>
    ''' Handles the form's Load event whatever its name.
    ''' </summary>
    Private Sub Form170_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim name1, name2 As String

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' Chk_sms_acc runs before the list is filled and the record is loaded.
            Call Chk_sms_acc()
            ComboBox3.Items.Clear()
            ' The rows are ordered by nan, so equal names sit next to each other and the check
            ' against name2 is enough to skip repeats.
            strSQL2 = "select * from employee where agent = '2' and taa60 = '0' order by nan"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ' The first row also adds a blank entry at the top. With no rows kk2 is -1, the
                ' loop does not run, and the list stays empty without the blank.
                If i = 0 Then
                    name1 = data_row2("nan")
                    ComboBox3.Items.Add("")
                    ComboBox3.Items.Add(name1)
                    name2 = name1
                Else
                    name1 = data_row2("nan")
                    If name1 <> name2 Then
                        ComboBox3.Items.Add(name1)
                        name2 = name1
                    End If
                End If
            Next

            ' The button's click handler is called directly with the load event's arguments.
            Call ToolStripButton1_Click(sender, e)

            ' A card number takes priority, then a contact number, then ff151_number1. Values
            ' above 0 mean set.
            If ff168_number > 0 Then
                Call lod_card(ff168_number)
                ' Set back to 0 so a later opening of the form does not reload the same card.
                ff168_number = 0

            ElseIf ff168_c_number > 0 Then
                TextBox5.Text = ff168_c_number
                Call lode_contact(ff168_c_number)

            Else
                TextBox5.Text = ff151_number1
                ' Val turns an empty or non-numeric box into 0, which is what lode_contact then
                ' receives.
                Call lode_contact(Val(TextBox5.Text.Trim))
                ff151_number1 = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub

End Class
