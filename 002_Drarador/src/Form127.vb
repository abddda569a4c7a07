' Manages rent receipt vouchers stored in drarador022. It creates, browses, edits, deletes and
' prints them, and can send an SMS notice after a save. ToolStripButton1_Click resets the form,
' fills the lookup lists and proposes the next number. Every navigation path loads a voucher
' through lode_b, which sets bba and boi. The Save handler reads boi to choose between saave and
' updatee, and both store through insert_record003, which reports the outcome in saved_ok. The
' Save handler sets dtt1–dtt3 and chkk before either store routine runs, and those routines read
' them.
Imports System.Data.SqlClient

''' <summary>
''' Rent receipt voucher form. Live vouchers are drarador022 rows with taa21 = '1', numbered by taa01.
''' boi is "n" while entering a new voucher and "o" once lode_b has run.
''' </summary>
Public Class Form127
    ''' <summary>
    ''' Colour table shared by the renderers of both tool strips, which Load assigns.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Reused holder for the row last added to ListView9 by the name-suggestion handler.
    ''' </summary>
    Dim Item As New ListViewItem
    ''' <summary>
    ''' The adapter, data set, row, count and SQL fields come in sets that share a number, and each
    ''' handler overwrites the set it uses, so none keeps meaning between calls. Each kk field is
    ''' Rows.Count - 1, so -1 means an empty result and 0 means exactly one row.
    ''' </summary>
    Private data_adapter69 As SqlClient.SqlDataAdapter
    Private data_adapter1 As SqlClient.SqlDataAdapter
    Private data_adapter2 As SqlClient.SqlDataAdapter
    Private data_adapter3 As SqlClient.SqlDataAdapter
    Private data_adapter4 As SqlClient.SqlDataAdapter
    Private data_adapter5 As SqlClient.SqlDataAdapter
    Private data_adapter15 As SqlClient.SqlDataAdapter
    Private data_set69 As New DataSet
    Private data_set1 As New DataSet
    Private data_set2 As New DataSet
    Private data_set3 As New DataSet
    Private data_set4 As New DataSet
    Private data_set5 As New DataSet
    Private data_set15 As New DataSet
    Private data_row69 As DataRow
    Private data_row1 As DataRow
    Private data_row2 As DataRow
    Private data_row3 As DataRow
    Private data_row4 As DataRow
    Private data_row5 As DataRow
    Private data_row15 As DataRow
    Private kk69 As Integer
    Private kk1 As Integer
    Private kk2 As Integer
    Private kk3 As Integer
    Private kk4 As Integer
    Private kk5 As Integer
    Private kk15 As Integer
    Private strSQL69 As String
    Private strSQL1 As String
    Private strSQL2 As String
    Private strSQL3 As String
    Private strSQL4 As String
    Private strSQL5 As String
    Private strSQL15 As String
    ''' <summary>
    ''' nnb is the highest live taa01 plus one. bba is the number of the loaded voucher, 0 when none
    ''' is loaded. chkk is 1, 2 or 0 from the two check boxes and is stored in the taa06 position.
    ''' </summary>
    Private nnb, bba, chkk As Integer
    ''' <summary>
    ''' boi selects insert ("n") or update ("o") on Save. dtt1, dtt2 and dtt3 hold DateTimePicker1,
    ''' 2 and 3 as text and are set only by the Save handler.
    ''' </summary>
    Private boi, dtt1, dtt2, dtt3 As String
    ''' <summary>
    ''' Scratch value used while filling the ComboBox5, ComboBox6 and ComboBox7 item lists.
    ''' </summary>
    Private nnc As String
    ''' <summary>
    ''' Set by insert_record003, then read by the Save handler and updatee to decide on the SMS, the
    ''' form reset and the rollback.
    ''' </summary>
    Private saved_ok As Boolean
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Close()
    End Sub
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub
    ''' <summary>
    ''' Load styles the tool strips, resets the form and then, if the global number_b is positive,
    ''' loads that voucher and sets number_b back to 0 so a later opening starts on a new voucher.
    ''' </summary>
    Private Sub Form127_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ' The reset runs first, so the lookup lists are filled and the next number is shown before
        ' any requested voucher replaces it.
        Call ToolStripButton1_Click(sender, e)
        If number_b > 0 Then
            ToolStripTextBox1.Text = number_b
            ' Goes through the Leave handler, which passes the typed number to lode_b.
            Call ToolStripTextBox1_Leave(sender, e)
            number_b = 0
        End If
    End Sub
    ''' <summary>
    ''' Puts the form into new-voucher mode. It fills ComboBox3 and ComboBox1 with the distinct
    ''' taa16 and taa08 values of live vouchers, proposes the next number, clears every field and
    ''' fills ComboBox5 from qq2.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            TextBox8.Text = ""
            ComboBox3.Items.Clear()
            Dim temps As String
            Dim temp13_s As String
            '----------------------------------------
            strSQL2 = "select * from drarador022 where taa21 = '1' order by taa16"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i0 = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows.Item(i0)
                ' The first row is always added, because temps has no value yet to compare with.
                If i0 = 0 Then
                    temp13_s = data_row2.Item("taa16")
                    ComboBox3.Items.Add(temp13_s)
                    temps = temp13_s
                Else
                    temp13_s = data_row2.Item("taa16")
                    If temp13_s <> temps Then
                        ComboBox3.Items.Add(temp13_s)
                        temps = temp13_s
                    End If
                End If
            Next
            '-------------------------------------
            ComboBox1.Items.Clear()
            ' The same sort-and-skip pass, this time for taa08 into ComboBox1.
            strSQL2 = "select * from drarador022 where taa21 = '1' order by taa08"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i66 = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows.Item(i66)
                If i66 = 0 Then
                    temp13_s = data_row2.Item("taa08")
                    ComboBox1.Items.Add(temp13_s)
                    temps = temp13_s
                Else
                    temp13_s = data_row2.Item("taa08")
                    If temp13_s <> temps Then
                        ComboBox1.Items.Add(temp13_s)
                        temps = temp13_s
                    End If
                End If
            Next
            ' Rows are sorted by taa01, so the last row carries the highest number. For example, a
            ' last taa01 of 41 gives 42, and an empty table gives 1.
            strSQL2 = "select * from drarador022 where taa21 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                nnb = data_row2.Item("taa01")
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            ToolStripTextBox1.Text = nnb
            ' New-voucher mode: bba = 0 and boi = "n" make Save insert rather than update.
            boi = "n"
            bba = 0
            ToolStripLabel4.Text = user_name
            TextBox8.Text = ""
            TextBox2.Text = ""
            Label17.Text = ""
            TextBox3.Text = ""
            ' Ticking CheckBox1 also unticks CheckBox2 through its CheckedChanged handler, so a
            ' fresh voucher starts with chkk = 1.
            CheckBox1.Checked = True
            TextBox1.Text = ""
            ComboBox1.Text = ""
            ComboBox2.Text = ""
            ComboBox4.Text = ""
            ComboBox7.Text = ""
            DateTimePicker1.Text = ""
            DateTimePicker3.Text = ""
            TextBox4.Text = ""
            DateTimePicker2.Text = ""
            TextBox7.Text = ""
            ComboBox5.Text = ""
            ComboBox6.Text = ""
            ComboBox3.Text = ""
            ' The suggestion list is hidden, and printing is disabled because no stored voucher is
            ' loaded.
            ListView9.Visible = False
            ToolStripButton4.Enabled = False
            ' The ComboBox6 and ComboBox7 lists depend on the ComboBox5 selection, so they are
            ' refilled only by the SelectedIndexChanged handlers.
            ComboBox5.Items.Clear()
            ComboBox6.Items.Clear()
            ComboBox7.Items.Clear()
            ' Rows of qq2 with taa12 = 3 supply the ComboBox5 choices, whose selection then drives
            ' ComboBox6.
            strSQL1 = "select * from qq2 where taa12 =3 order by taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i101 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows.Item(i101)
                nnc = data_row1.Item("taa03")
                ComboBox5.Items.Add(nnc)
            Next
        Catch ex As Exception
            ' Any failure, such as a database error, stops the reset at that point, and the fields
            ' after it keep their old contents.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3012")
        End Try
    End Sub

    ''' <summary>
    ''' Save. It requires a name, asks for confirmation, captures the dates and the check-box
    ''' choice, then inserts or updates according to boi.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' A blank or all-space name stops the save before anything is written.
            If TextBox8.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم للسند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox8.Focus()
                Exit Sub
            Else
                Dim response29 As DialogResult = MessageBox.Show("هل تريد حفظ السند بالتأكيد", "تنبيه",
                                        MessageBoxButtons.OKCancel,
                                           MessageBoxIcon.Information,
                                        MessageBoxDefaultButton.Button1,
                                        MessageBoxOptions.RightAlign)
                ' Only OK continues; Cancel leaves the form untouched.
                If response29 = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
            ' The pickers are stored as text in year/month/day order, and lode_b parses them back
            ' with DateTime.Parse.
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            dtt2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            dtt3 = Format(DateTimePicker3.Value, "yyyy/MM/dd")
            ' With neither box ticked, chkk is 0.
            If CheckBox1.Checked = True Then
                chkk = 1
            ElseIf CheckBox2.Checked = True Then
                chkk = 2
            Else
                chkk = 0
            End If
            ' Cleared here so a true value left by an earlier save cannot trigger the SMS or the
            ' reset.
            saved_ok = False
            ' A stored new voucher resets the form afterwards so the box shows the following
            ' number. An edited one stays on screen.
            If boi = "n" Then
                saave()
                ' The SMS goes out only when the global bas562 is "1" and the insert succeeded. It
                ' runs before the reset, so sms_send still sees boi = "n" and the nnb just stored.
                If bas562 = "1" AndAlso saved_ok Then
                    Call sms_send()
                End If
                ' On a failed insert the form keeps what the user typed, so they can retry.
                If saved_ok Then Call ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                ' With boi = "o" but no voucher number loaded, Save does nothing and shows no
                ' message.
                If bba <= 0 Then
                Else
                    ' updatee shows its own success or error message and restores the old row
                    ' itself if the insert fails.
                    updatee(bba)
                    If bas562 = "1" AndAlso saved_ok Then
                        Call sms_send()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2727")
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the SMS account in tab02 with bas242 and bas241, checks its balance with tot_sms,
    ''' writes the notice text into TextBox3, sends it hex-encoded as a request in a WebBrowser and
    ''' logs two rows. A lookup that does not return exactly one row, or a balance of zero or less,
    ''' shows a message in the language chosen by close_lan instead.
    ''' </summary>
    Public Sub sms_send()
        Try
            Dim browser1 As WebBrowser = New WebBrowser()
            Release_when_done(browser1)
            Dim Hijrisdate1 As String
            Hijrisdate1 = Format(Now(), "yyyy/MM/dd")
            Dim m1, m2 As String
            ' d25 is read from Tdatet after For_time is called with DateTimePicker2's hour and
            ' minute; it is logged in the second log row.
            m1 = DateTimePicker2.Value.Minute
            Call For_time(DateTimePicker2.Value.Hour, m1)
            Dim d25 As String
            d25 = Tdatet
            Dim tx1, tx2, tx3, tx4 As String
            Dim num1, num2, num3, skl111, acctt1 As String
            tx4 = Environment.NewLine
            strSQL1 = "select * from tab02 where taa11 = @user and taa10 = @pass"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSED)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@user", If(bas242, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@pass", If(bas241, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' Exactly one matching account row is required; zero or several rows give the
            ' credentials message.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows.Item(kk1)
                num1 = data_row1.Item("taa01")
                send_name = data_row1.Item("taa14")
                ' The account number becomes two table names with the prefixes "A" and "B"; for
                ' taa01 = 7 the log rows go to tables A7 and B7.
                num1 = "A" & data_row1.Item("taa01")
                acc_num1 = "B" & data_row1.Item("taa01")
                ' The balance text passes through CDbl then CInt, which rounds, so "0.4" becomes 0
                ' and blocks the send.
                skl111 = tot_sms(num1)
                If CInt(CDbl(skl111)) > 0 Then
                    ' A new voucher quotes nnb and an edited one quotes bba. In any other mode
                    ' TextBox3 keeps its current text, which is then sent.
                    If boi = "n" Then
                        TextBox3.Text = "تم اضافة سند قبض" & tx4 & "المبلغ: " & TextBox2.Text & tx4 & "رقم السند:  " & nnb & tx4 & "تاريخ السند: " & Format(DateTimePicker2.Value, "yyyy/MM/dd") & tx4 & "العميل: " & TextBox8.Text.Trim
                    ElseIf boi = "o" Then
                        TextBox3.Text = "تم تعديل سند قبض" & tx4 & "المبلغ: " & TextBox2.Text & tx4 & "رقم السند:  " & bba & tx4 & "تاريخ السند: " & Format(DateTimePicker2.Value, "yyyy/MM/dd") & tx4 & "العميل: " & TextBox8.Text.Trim
                    End If
                    ' The recipient number is bas244 followed by rbnumshow.
                    num2 = bas244 & rbnumshow
                    ' The gateway receives the text as Unicode hex, four digits per character,
                    ' built by Conv_Uni_hex.
                    num3 = Conv_Uni_hex(TextBox3.Text.Trim)
                    tx2 = "&sender=" & send_name & "&mobile=" & num2 & "&message=" & num3
                    ' The sender name, recipient and encoded text are appended as query
                    ' parameters, and Navigate issues the request.
                    tx3 = "https://brazilboxtech.com/api/send.aspx?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&language=3" & tx2
                    browser1.Navigate(tx3)
                    ' The text length divided by 70, rounded up with Math.Ceiling, gives the part
                    ' count that both log rows record.
                    txt_sms_l1 = TextBox3.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = Math.Ceiling(txt_sms_l1)
                    ' The first log row, in the "A" table, records the send and its part count.
                    ' The second, in the "B" table, records the recipient, message, time and user.
                    insert_record1_1(num1, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                    insert_record1_1(acc_num1, "1", miladi_date, rbnumshow, TextBox3.Text, d25, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' The browser is disposed on this path because nothing is navigated.
                    browser1.Dispose()
                    ' close_lan "1" or "3" shows the Arabic text and "2" the English; any other
                    ' value shows nothing.
                    If (close_lan = "1") Or (close_lan = "3") Then
                        MsgBox("عفوا لقد نفذ رصيد الرسائل الخاص بكم الرجاء الاتصال بقسم المبيعات لاعادة الشحن", 10, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Sorry you have carried out your messages balance, please contact our sales department for re-charging", 10, "warning")
                    End If
                End If
            Else
                browser1.Dispose()
                If (close_lan = "1") Or (close_lan = "3") Then
                    MsgBox("الرجاء التأكد من اسم المستخدم وكلمة السر في حال كنت تملك اشتراك في خدمة الرسائل او اتصل على المبيعات للحصول على الخدمة", 10, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please make sure the user name and password in case you have participate in the messaging service or contact sales for service", 10, "warning")
                End If
            End If
        Catch ex As Exception
        Finally
            ' The Catch above is empty, so any error ends the send silently; in every case this
            ' clears TextBox3, which holds the notice only while it is being sent.
            TextBox3.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 20 positional values into the named table over CSED, so the table must
    ''' have exactly 20 columns in that order. Nothing becomes an empty string, and errors are shown
    ''' but not rethrown.
    ''' </summary>
    Public Sub insert_record1_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSED)
        Dim ocmd23 As SqlCommand
        Dim sqlstr1111 As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        ' Parameter names @t1 to @t20 match the value positions one to one.
        Dim names(values.Length - 1) As String
        For i1 = 0 To values.Length - 1
            names(i1) = "@t" & (i1 + 1)
        Next
        ' For example, this gives "insert into A7 values ( @t1,@t2,…,@t20)". Only the table name
        ' is placed in the text, and every value goes in as a parameter.
        sqlstr1111 = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        ocmd23 = New SqlCommand(sqlstr1111, oCmd.Connection)
        For i1 = 0 To values.Length - 1
            ocmd23.Parameters.AddWithValue(names(i1), If(values(i1), ""))
        Next
        Try
            oCmd.Connection.Open()
            ocmd23.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A0027")
        Finally
            ' The connection is closed whether or not the insert succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Encodes each UTF-16 character as four uppercase hex digits. For example, "A" gives AscW 65,
    ''' Hex "41", then "0041"; an Arabic letter at code 0x0627 gives "0627". An empty input leaves
    ''' the result at Nothing.
    ''' </summary>
    Public Function Conv_Uni_hex(ByVal inx As String) As String
        Dim xn As String
        Dim i1 As Integer
        For i1 = 0 To inx.Length - 1
            Conv_Uni_hex = Conv_Uni_hex + Xformat(Hex(AscW(inx(i1))))
        Next
    End Function
    ''' <summary>
    ''' Left-pads a hex string with zeros to four digits, so "41" becomes "0041"; strings of four or
    ''' more digits, or an empty one, are returned unchanged.
    ''' </summary>
    Public Function Xformat(ByVal xin As String) As Object
        Dim xout As Object
        xout = xin
        Select Case Len(xin)
            Case 3 : xout = "0" & xin
            Case 2 : xout = "00" & xin
            Case 1 : xout = "000" & xin
        End Select
        Return (xout)
    End Function
    ''' <summary>
    ''' Inserts the form as a new live voucher. The number is recomputed from the table at this
    ''' moment, so the stored taa01 can differ from the one shown if rows were added since the
    ''' reset.
    ''' </summary>
    Public Sub saave()
        Try
            strSQL2 = "select * from drarador022 where taa21 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                ' Val reads a leading number, so a non-numeric taa01 counts as 0 and gives the
                ' number 1.
                nnb = Val(data_row2.Item("taa01"))
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            ' Positional values: taa01 number, taa02 0, taa03 name, taa04 amount, taa05 amount in
            ' words, taa06 chkk, taa07–taa11 the text box and combos, taa12 dtt1, taa13 dtt3,
            ' taa14, taa15 dtt2, taa16, taa17 user, taa18–taa20, taa21 "1", and the rest empty.
            ' lode_b reads them back under these names. Val turns "12abc" into 12 and "abc" into
            ' 0.
            insert_record003("drarador022", nnb, 0, TextBox8.Text.Trim, Val(TextBox2.Text.Trim), Label17.Text, chkk, TextBox1.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox4.Text.Trim, ComboBox7.Text.Trim, dtt1, dtt3, TextBox4.Text.Trim, dtt2, ComboBox3.Text.Trim, ToolStripLabel4.Text, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' A failed insert has already shown its own error, so only success gets a message
            ' here.
            If saved_ok Then
                MsgBox("تم حفظ السند بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3014")
        End Try
    End Sub
    ''' <summary>
    ''' Same positional insert as insert_record1_1, but with 50 values over CSUD; it also reports
    ''' the outcome in saved_ok.
    ''' </summary>
    Public Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim ocmd23 As SqlCommand
        Dim sqlstr1111 As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        Dim names(values.Length - 1) As String
        For i1 = 0 To values.Length - 1
            names(i1) = "@t" & (i1 + 1)
        Next
        sqlstr1111 = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        ocmd23 = New SqlCommand(sqlstr1111, oCmd.Connection)
        For i1 = 0 To values.Length - 1
            ocmd23.Parameters.AddWithValue(names(i1), If(values(i1), ""))
        Next
        ' saved_ok is true only after ExecuteNonQuery returns, so an open or insert failure leaves
        ' it false.
        saved_ok = False
        Try
            oCmd.Connection.Open()
            ocmd23.ExecuteNonQuery()
            saved_ok = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3016")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates by deleting and re-inserting the live row numbered bba, keeping the same number. The
    ''' old row is read first so it can be put back if the new insert fails.
    ''' </summary>
    Public Sub updatee(ByVal t1 As String)
        Try
            ' Snapshot of the current live row, taken before the delete.
            Dim old_adapter As New SqlClient.SqlDataAdapter("select * from drarador022 where taa01 = @num and taa21 = '1'", CSUD)
            old_adapter.SelectCommand.Parameters.AddWithValue("@num", bba.ToString())
            Dim old_set As New DataSet
            old_adapter.Fill(old_set)
            ' delet_record4 rethrows its error, so a failed delete jumps to the Catch before any
            ' insert, and the old row stays in place.
            delet_record4("drarador022", "taa01", bba, "taa21", "1")
            insert_record003("drarador022", bba, 0, TextBox8.Text.Trim, Val(TextBox2.Text.Trim), Label17.Text, chkk, TextBox1.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, ComboBox4.Text.Trim, ComboBox7.Text.Trim, dtt1, dtt3, TextBox4.Text.Trim, dtt2, ComboBox3.Text.Trim, ToolStripLabel4.Text, TextBox7.Text.Trim, ComboBox5.Text.Trim, ComboBox6.Text.Trim, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            If Not saved_ok Then
                ' The command builder derives an insert from the select, and SetAdded marks the
                ' freshly filled rows as new, so Update writes the snapshot back.
                Dim old_builder As New SqlCommandBuilder(old_adapter)
                For Each old_row As DataRow In old_set.Tables(0).Rows
                    old_row.SetAdded()
                Next
                old_adapter.Update(old_set)
                ' The insert error has already been shown, so the success message is skipped.
                Exit Sub
            End If
            MsgBox("تم تعديل السند بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3015")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows where column t1 equals t2 and column t3 equals t4. The values are parameters;
    ''' the table and column names are placed in the SQL text. Errors are shown and rethrown.
    ''' </summary>
    Public Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strsql As String
        strsql = "delete from " & table_name & " where " & t1 & " = @v2 and " & t3 & " = @v4 "
        Dim ocmd23 As New SqlCommand(strsql, oCmd.Connection)
        ocmd23.Parameters.AddWithValue("@v2", If(t2, ""))
        ocmd23.Parameters.AddWithValue("@v4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            ocmd23.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3017")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads voucher t1 into the form; numbers below 1 are ignored. boi becomes "o", and goes back
    ''' to "n" when no row is found, so Save stores the form as a new voucher.
    ''' </summary>
    Public Sub lode_b(ByVal t1 As Integer)
        Try
            If t1 < 1 Then
                Exit Sub
            End If
            boi = "o"
            ' The number is compared as quoted text against taa01.
            strSQL3 = "select * from drarador022 where taa21 = '1' and taa01 = '" & t1 & "' "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' If several live rows share the number, the last one returned is shown.
                data_row3 = data_set3.Tables(0).Rows.Item(kk3)
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                ' bba takes the number as shown, which is the one Save, Print and Delete act on.
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3.Item("taa17")
                ToolStripLabel5.Visible = False
                TextBox8.Text = data_row3.Item("taa03")
                TextBox2.Text = data_row3.Item("taa04")
                Label17.Text = data_row3.Item("taa05")
                ' A taa06 other than 1 or 2 leaves both check boxes as they were.
                If data_row3.Item("taa06") = 1 Then
                    CheckBox1.Checked = True
                ElseIf data_row3.Item("taa06") = 2 Then
                    CheckBox2.Checked = True
                End If
                TextBox1.Text = data_row3.Item("taa07")
                ComboBox1.Text = data_row3.Item("taa08")
                ComboBox2.Text = data_row3.Item("taa09")
                ComboBox4.Text = data_row3.Item("taa10")
                ComboBox7.Text = data_row3.Item("taa11")
                ' The dates are parsed from the text stored by Save; text that does not parse
                ' raises an error, and the fields after this one are not filled.
                DateTimePicker1.Value = DateTime.Parse(data_row3.Item("taa12"))
                DateTimePicker3.Value = DateTime.Parse(data_row3.Item("taa13"))
                TextBox4.Text = data_row3.Item("taa14")
                DateTimePicker2.Value = DateTime.Parse(data_row3.Item("taa15"))
                TextBox7.Text = data_row3.Item("taa18")
                ComboBox5.Text = data_row3.Item("taa19")
                ComboBox6.Text = data_row3.Item("taa20")
                ComboBox3.Text = data_row3.Item("taa16")
                ' Printing is enabled only once a stored voucher is on screen.
                ToolStripButton4.Enabled = True
            Else
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                bba = 0
                ' With no row found the form falls back to new-voucher mode, but the number box
                ' keeps the typed number.
                boi = "n"
                TextBox8.Text = ""
                TextBox2.Text = ""
                Label17.Text = ""
                CheckBox1.Checked = True
                TextBox7.Text = ""
                ComboBox5.Text = ""
                ComboBox6.Text = ""
                TextBox1.Text = ""
                ComboBox1.Text = ""
                ComboBox2.Text = ""
                ComboBox4.Text = ""
                ComboBox7.Text = ""
                DateTimePicker1.Text = ""
                DateTimePicker3.Text = ""
                TextBox4.Text = ""
                DateTimePicker2.Text = ""
                ComboBox3.Text = ""
                ToolStripButton4.Enabled = False
            End If
            ' Focus returns to the name box after either branch.
            TextBox8.Select()
            TextBox8.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3013")
        End Try
    End Sub
    ''' <summary>
    ''' Delete: removes the live row numbered bba after confirmation. The form is not cleared and
    ''' boi is unchanged, so saving afterwards stores the shown fields again under bba.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Dim response29 As DialogResult = MessageBox.Show("هل تريد حذف السند بالتأكيد", "تنبيه",
                                        MessageBoxButtons.OKCancel,
                                           MessageBoxIcon.Information,
                                        MessageBoxDefaultButton.Button1,
                                        MessageBoxOptions.RightAlign)
            If response29 = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' With bba = 0 the delete only matches a row numbered 0. A failure is shown by
            ' delet_record4, rethrown, and shown again by the Catch below, and the success message
            ' is skipped.
            delet_record4("drarador022", "taa01", bba, "taa21", "1")
            MsgBox("تم حذف السند بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3018")
        End Try
    End Sub

    ''' <summary>
    ''' Ticking either box unticks the other. Unticking one leaves both clear, which gives chkk = 0.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Mirror of CheckBox1's handler.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Rewrites Label17, the amount in words stored as taa05, whenever the amount changes. A
    ''' non-numeric amount counts as 0 through Val.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            Dim xN As String
            Dim xNN As String
            xN = Get_String_A(Val(TextBox2.Text.Trim))
            ' For the words one and two, the label holds only the fixed prefix and bas42, without
            ' the number words.
            If xN = "واحد" Then
                Label17.Text = "فقط" & bas42
            ElseIf xN = "إثنـين" Then
                Label17.Text = "فقط" & bas42
            ElseIf xN = "ثلاثة" Or xN = "أربعة" Or xN = "خمسة" Or xN = "ستة" Or xN = "سبعة" Or xN = "ثمانية" Or xN = "تسعة" Or xN = "عشره" Then
                xNN = bas42 : Label17.Text = xN & " " & xNN & " فقط"
            Else
                xNN = bas42 : Label17.Text = xN & " " & xNN & " فقط"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3019")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the print data and opens Form76 with Report153.rdlc. It clears this session's caltevik
    ''' rows, stores the logo and writes one row for the voucher. It prints bba as stored, not
    ''' unsaved edits on screen.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' Clears this session's earlier print rows before writing new ones.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim xN As String
            xN = "رأس"
            Call r_print_photo(xN)
            lode_rep = "Report153.rdlc"
            Dim mn1, mn2 As String
            ' Reads the stored row for bba, so unsaved edits on screen are not printed.
            strSQL2 = "select * from drarador022 where taa21 = '1' and taa01 = '" & bba & "' "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                ' Label11 and Label12 are swapped according to taa06; any other value leaves mn1
                ' and mn2 as Nothing.
                If data_row2.Item("taa06") = 1 Then
                    mn1 = Label11.Text : mn2 = Label12.Text
                ElseIf data_row2.Item("taa06") = 2 Then
                    mn1 = Label12.Text : mn2 = Label11.Text
                End If
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                    ' The amount is written between "# " and " #", and tarkhname tags the row as
                    ' this session's.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", data_row2.Item("taa01"), "", data_row2.Item("taa03"), "# " & data_row2.Item("taa04") & " " & "#", data_row2.Item("taa05"), "", data_row2.Item("taa07"), data_row2.Item("taa08"), data_row2.Item("taa09"), data_row2.Item("taa10"), data_row2.Item("taa11"), data_row2.Item("taa12"), data_row2.Item("taa13"), data_row2.Item("taa14"), data_row2.Item("taa15"), data_row2.Item("taa16"), mn1, mn2, data_row2.Item("taa18"), data_row2.Item("taa19"), data_row2.Item("taa20"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Exit Sub
                End If
                ' The preview opens only when the voucher row exists.
                Dim frm76 As New Form76
                frm76.Text = "معاينة سند قبض"
                frm76.Show()
            End If
            ' lode_rep is cleared after Show returns.
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3020")
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes hamzaphp with one logo image. It uses the stored drarador_ph photo when exactly one
    ''' row has txt = r_photo, otherwise the file wph.jpg under pp1. The image is re-encoded in its
    ''' own format before the insert.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from drarador_ph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim are4 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' The previous image is disposed only after the new one is in place, so the picture
            ' box is never left pointing at a disposed image.
            Dim old_logo As Image = PictureBox1.Image
            If are4 = 0 Then
                Dim PhotoByte As Byte() = CType(data_set4.Tables(0).Rows(are4)("photo"), Byte())
                Dim MS As New System.IO.MemoryStream(PhotoByte)
                PictureBox1.Image = Image.FromStream(MS)
            Else
                ' Fallback file read from the pp1 folder when the photo table has zero or several
                ' matching rows.
                PictureBox1.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            If old_logo IsNot Nothing Then old_logo.Dispose()
            Dim MS1 As New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the image's original encoding.
            PictureBox1.Image.Save(MS1, PictureBox1.Image.RawFormat)
            Dim PhotoByte1 As Byte() = MS1.ToArray()
            MS1.Close()
            Dim conn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand
            Dim StrSQL As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            cmd = New SqlCommand(StrSQL, conn)
            cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = PhotoByte1
            Try
                conn.Open()
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1207")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the table whose column t1 equals t2. The connection opens outside the
    ''' Try, so an open failure reaches the caller without this method's message.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strsql As String
        ' For example: "delete from caltevik where hamza40 = @v2".
        strsql = "delete from " & table_name & " where " & t1 & " = @v2"
        Dim ocmd23 As New SqlCommand(strsql, oCmd.Connection)
        ocmd23.Parameters.AddWithValue("@v2", If(t2, ""))
        Try
            ocmd23.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3021")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties the whole named table; the print logo routine relies on this to keep a single row in
    ''' hamzaphp.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strsql As String
        strsql = "delete from " & table_name
        Dim ocmd23 As New SqlCommand(strsql, oCmd.Connection)
        Try
            ocmd23.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub
    ''' <summary>
    ''' First: loads the lowest live number, or resets to a new voucher when none exist.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL2 = "select * from drarador022 where taa21 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows.Item(0)
                Call lode_b(Val(data_row2.Item("taa01")))
            Else
                Call ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3022")
        End Try
    End Sub
    ''' <summary>
    ''' Previous: loads the shown number minus one. Below 1 it loads the lowest live voucher, and
    ''' with no vouchers it does nothing.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Try
            Dim xN As Integer
            xN = Val(ToolStripTextBox1.Text.Trim)
            xN = xN - 1
            If xN < 1 Then
                strSQL2 = "select * from drarador022 where taa21 = '1' order by taa01"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows.Item(0)
                    Call lode_b(Val(data_row2.Item("taa01")))
                End If
            Else
                ' A missing number, for example a deleted one, goes to lode_b's not-found branch.
                Call lode_b(xN)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3023")
        End Try
    End Sub
    ''' <summary>
    ''' Next: loads the shown number plus one, capped at the highest live number; for example, box
    ''' 10 with a highest number of 8 loads 8.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            Dim xN, max0 As Integer
            xN = Val(ToolStripTextBox1.Text.Trim)
            xN = xN + 1
            strSQL2 = "select * from drarador022 where taa21 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                max0 = data_row2.Item("taa01")
            Else
                Call ToolStripButton1_Click(sender, e)
            End If
            If xN > max0 Then
                Call lode_b(max0)
            Else
                Call lode_b(xN)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3024")
        End Try
    End Sub
    ''' <summary>
    ''' Last: loads the highest live number, or resets to a new voucher when none exist.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL2 = "select * from drarador022 where taa21 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                Call lode_b(Val(data_row2.Item("taa01")))
            Else
                Call ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3025")
        End Try
    End Sub
    ''' <summary>
    ''' Enter loads immediately; leaving the box later loads the number again.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Call ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        ' Val turns text such as "abc" into 0, which lode_b ignores.
        Call lode_b(Val(ToolStripTextBox1.Text.Trim))
    End Sub
    ''' <summary>
    ''' Suggests vouchers by name as the user types. It also runs when lode_b or a double-click sets
    ''' TextBox8.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Try
            ListView9.Items.Clear()
            Dim txtb1 As String = TextBox8.Text.Trim
            Dim tot As Integer = txtb1.Length
            ' Names shorter than two characters show no suggestions.
            If tot < 2 Then
                ListView9.Visible = False
                Exit Sub
            End If
            strSQL4 = "select * from drarador022 where taa03 = @name "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", txtb1)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' Exactly one exact match hides the list. No exact match, or several, falls through to
            ' the contains search.
            If kk4 = 0 Then
                ListView9.Visible = False
            Else
                ' Neither query filters on taa21, so rows with any taa21 are listed.
                strSQL4 = "select * from drarador022 where taa03 like '%' + @name + '%' order by taa01"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@name", txtb1)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 >= 0 Then
                    For I49 = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows.Item(I49)
                        ' Columns: voucher number, name, then taa06.
                        Item = ListView9.Items.Add(data_row4.Item("taa01"))
                        Item.SubItems.Add(data_row4.Item("taa03"))
                        Item.SubItems.Add(data_row4.Item("taa06"))
                    Next
                    ListView9.Visible = True
                    ListView9.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3175")
        Finally
            ' The cursor is reset in every case.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ListView9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView9.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListView9.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the tenant and unit fields from the drarador012 row whose taa01 is the taa18 stored on
    ''' the live voucher (taa21 = '1') numbered in the chosen row's first column and whose taa28 = xN.
    ''' Both period dates take taa15. With nothing
    ''' selected, x1 stays Nothing, is sent as empty and matches nothing.
    ''' </summary>
    Private Sub ListView9_DoubleClick(sender As Object, e As EventArgs) Handles ListView9.DoubleClick
        ' x1 ends as the number of the last selected item.
        Dim x1, xN As String
        For Each Item1 As ListViewItem In Me.ListView9.SelectedItems
            x1 = Item1.SubItems(0).Text.Trim
        Next
        ' Fixed Arabic key compared with taa28 through the @kind parameter.
        xN = "رأس"
        strSQL15 = "select * from drarador012 where taa01 = (select top 1 taa18 from drarador022 where taa01 = @num and taa21 = '1') and taa28 = @kind order by taa01"
        data_adapter15 = New SqlClient.SqlDataAdapter(strSQL15, CSUD)
        data_adapter15.SelectCommand.Parameters.AddWithValue("@num", If(x1, ""))
        data_adapter15.SelectCommand.Parameters.AddWithValue("@kind", xN)
        data_set15 = New DataSet
        data_adapter15.Fill(data_set15)
        kk15 = data_set15.Tables(0).Rows.Count - 1
        If kk15 >= 0 Then
            ' If several rows match, the last one returned is used.
            data_row15 = data_set15.Tables(0).Rows.Item(kk15)
            TextBox8.Text = data_row15.Item("taa03")
            ComboBox4.Text = data_row15.Item("taa07")
            ComboBox5.Text = data_row15.Item("taa98")
            ComboBox6.Text = data_row15.Item("taa100")
            ComboBox7.Text = data_row15.Item("taa42")
            TextBox7.Text = data_row15.Item("taa01")
            DateTimePicker1.Value = DateTime.Parse(data_row15.Item("taa15"))
            DateTimePicker3.Value = DateTime.Parse(data_row15.Item("taa15"))
        End If
        ListView9.Visible = False
    End Sub
    ''' <summary>
    ''' Fills ComboBox7 from qq1 rows that match the district in ComboBox5 and the building in
    ''' ComboBox6, sorted by taa192. Only the item list is cleared; the typed text stays.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        Try
            ComboBox7.Items.Clear()
            strSQL1 = "select * from qq1 where taa04 = @district and taa139 = @building order by taa192"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@district", ComboBox5.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@building", ComboBox6.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i102 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows.Item(i102)
                nnc = data_row1.Item("taa192")
                ComboBox7.Items.Add(nnc)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4058")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox6 with the taa05 values of qq2 rows where taa03 is the chosen ComboBox5 value
    ''' and taa12 = 5. Changing the district therefore changes the buildings, which in turn drive
    ''' ComboBox7.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Try
            ComboBox6.Items.Clear()
            strSQL1 = "select * from qq2 where taa03 = @district and taa12 =5 order by taa05"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@district", ComboBox5.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i103 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows.Item(i103)
                nnc = data_row1.Item("taa05")
                ComboBox6.Items.Add(nnc)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4057")
        End Try
    End Sub

End Class
