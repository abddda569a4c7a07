' Creates new support report entries and sends SMS notices about them. ToolStripButton1 clears the
' form and proposes the next report number, which is one more than the highest taa01 in
' drarador34. smms builds a message from the current report fields. For each recipient it calls a
' gateway by pointing a fresh WebBrowser at a URL, then writes the send to two log tables. The
' form-level adapter, dataset, row, kk2 and serr fields are reused by every send block, so each
' block overwrites what the previous one left. smms reads ToolStripTextBox1, Label43, Label44 and
' Label34, so these must be filled before it is called.
Imports System.Data
Imports System.Data.SqlClient
Imports System

Partial Public Class Form168
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents DateTimePicker3 As DateTimePicker
    Friend WithEvents DateTimePicker4 As DateTimePicker
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents Label34 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label38 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents DateTimePicker5 As DateTimePicker
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents ToolStripLabel9 As ToolStripLabel
    Friend WithEvents Label51 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents Label69 As Label
    Private WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label71 As Label

    ''' <summary>
    ''' Adapter, dataset and row set 1 serve the report-number lookup. Set 2 serves the SMS log,
    ''' which each send in smms queries again.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set2 As DataSet
    Dim data_set1 As DataSet
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL2, strSQL1 As String
    ''' <summary>
    ''' kk1 and kk2 hold "row count minus one", so -1 means the query returned no rows. taab and bba
    ''' keep the proposed report number.
    ''' </summary>
    Dim kk2, kk1, taab, bba As Integer
    Dim boi As String
    Dim serr As Integer
    Dim dtt1, dtt4, rte2, rte3, rte4, save_d, save_t, rch1, rbh1 As String
    Dim item As ListViewItem
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets every input to its default and shows the next report number. CheckBox7 is checked
    ''' here, so smms sends the customer message unless the user unticks it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name
            ToolStripLabel9.Text = ""
            CheckBox7.Checked = True
            ' Sorting descending and taking the top row gives the highest existing taa01, or no
            ' row when the table is empty.
            strSQL1 = "select top 1 * from drarador34 order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' Example: last taa01 57 gives 58. An empty table makes kk1 -1, so numbering starts at
            ' 1. Val turns a non-numeric taa01 into 0, which also yields 1.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            ' The number round-trips through the textbox text, so bba ends up equal to taab.
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False
            ' All five date pickers start at the current date and time.
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            DateTimePicker3.Value = Now
            DateTimePicker4.Value = Now
            DateTimePicker5.Value = Now
            TextBox11.Text = ""
            TextBox5.Text = ""
            TextBox1.Text = ""
            TextBox3.Text = ""
            TextBox2.Text = ""
            Label71.Text = ""
            TextBox14.Text = ""
            Label15.Text = ""
            Label16.Text = ""
            Label18.Text = ""
            Label26.Text = ""
            CheckBox4.Enabled = True
            CheckBox2.Enabled = True
            CheckBox5.Enabled = True
            Label34.Text = ""
            Label38.Text = ""
            TextBox6.Text = ""
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            ' CheckBox4 is the one checkbox that starts ticked after a reset; the rest are cleared
            ' and enabled.
            CheckBox4.Checked = True
            CheckBox5.Checked = False
            CheckBox1.Enabled = True
            CheckBox4.Enabled = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            CheckBox5.Enabled = True
            CheckBox6.Enabled = True
            RadioButton2.Checked = True
            TextBox10.Text = "1"
            TextBox15.Text = "0"
            TextBox8.Text = ""
            TextBox7.Text = ""
            TextBox9.Text = ""
            TextBox13.Text = ""
            ' The status text set here becomes the "الحالة" line of the messages built in smms.
            ComboBox1.Text = "تقرير مغلق"
            TextBox13.Text.Trim()
            Label20.Text = ""
            Label22.Text = ""
            TextBox12.Text = "0"
            ComboBox3.Text = ""
            ' With an empty item list this throws. The Catch then shows the message, and every
            ' field after this line keeps its old value.
            ComboBox2.Text = ComboBox2.Items(0)
            Label44.Text = ""
            Label20.Text = ""
            TextBox13.Text = ""
            Label48.Text = ""
            TextBox17.Text = ""
            Label53.Text = ""
            TextBox18.Text = ""
            TextBox19.Text = ""
            Label51.Text = ""
            Label70.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Sends the report notice, once per enabled recipient. Each send repeats the same pattern:
    ''' navigate, count segments, log to acc_num, trim the acc_num1 log, then log the recipient and
    ''' text to acc_num1. An exception stops all later sends, but sends and logs already done
    ''' remain.
    ''' </summary>
    Sub smms()
        Try
            Dim url As String, urll As String
            Dim sms As String
            Dim miniutes As String
            miniutes = Now.Minute
            ' For_time receives the current hour and minute. ar is then read from Module1.Tdatet
            ' and stored with each acc_num1 log row.
            Call For_time(Now.Hour, miniutes)
            Dim ar As String
            ar = Module1.Tdatet
            send_name = Module1.send_name
            Dim c As String = Environment.NewLine
            TextBox16.Text = ""
            ' The staff message holds TextBox3, the contact, the report number, the status,
            ' TextBox7 and the signed-in user name, one per line.
            TextBox16.Text = TextBox3.Text.Trim & c & "الاتصال:" & TextBox5.Text.Trim & c & "تقرير الدعم الفني:" & ToolStripTextBox1.Text.Trim & c & "الحالة: " & ComboBox1.Text & c & TextBox7.Text.Trim & c & ToolStripLabel4.Text
            ' Label43 is used exactly as shown, with no country prefix added.
            urll = Label43.Text
            ' The converted text is computed once and reused for the bas736 and bas737 copies,
            ' because the message does not change until the customer block.
            sms = Conv_Uni_hex(TextBox16.Text.Trim)
            url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & send_name & "&mobile=" & urll & "&message=" & sms & ""
            ' A new WebBrowser is created per send and handed to Release_when_done before
            ' navigating. The gateway's reply is never read here, so a failed send is logged like
            ' a successful one.
            Dim webControl1 As New WebBrowser
            Release_when_done(webControl1)
            webControl1.Navigate(url)
            ' Segments are the ceiling of the plain text length over 70. Example: 150 characters
            ' gives 2.14, logged as 3; 70 characters gives 1.
            txt_sms_l1 = TextBox16.Text.Trim.Length
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = System.Math.Ceiling(txt_sms_l1)
            Call insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
            ' The whole log is read in taa02 order. kk2 of 1000 or more means at least 1001 rows,
            ' so the first row (lowest taa02) is deleted by its serial before the next insert.
            ' This holds the table near 1001 rows.
            strSQL2 = "select * from " & acc_num1 & " order by taa02"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                serr = data_row2.Item("serial")
                Call delet_record1_1(acc_num1, "serial", serr)
            End If
            ' The log row stores the date, recipient number, message text, ar, the Hijri date, the
            ' user and the segment count.
            Call insert_record1_1(acc_num1, "1", miladi_date, urll, TextBox16.Text.Trim, ar, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            ' When bas736 is "1", the same staff message also goes to bas244 joined with
            ' rbnumshow, logged the same way.
            If bas736 = "1" Then
                urll = bas244 & rbnumshow
                url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & send_name & "&mobile=" & urll & "&message=" & sms & ""
                Dim webControl1l As New WebBrowser
                Release_when_done(webControl1l)
                webControl1l.Navigate(url)
                txt_sms_l1 = TextBox16.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                Call insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " & acc_num1 & " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    Call delet_record1_1(acc_num1, "serial", serr)
                End If
                Call insert_record1_1(acc_num1, "1", miladi_date, urll, TextBox16.Text.Trim, ar, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

            End If
            ' When bas737 is "1", a further copy goes to bas734 joined with bas735.
            If bas737 = "1" Then
                urll = bas734 & bas735
                url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & send_name & "&mobile=" & urll & "&message=" & sms & ""
                Dim webControl4 As New WebBrowser
                Release_when_done(webControl4)
                webControl4.Navigate(url)
                txt_sms_l1 = TextBox16.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                Call insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " & acc_num1 & " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    Call delet_record1_1(acc_num1, "serial", serr)
                End If
                Call insert_record1_1(acc_num1, "1", miladi_date, urll, TextBox16.Text.Trim, ar, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            End If
            ' The customer message differs from the staff one: it adds a thank-you line and an
            ' inquiry line, and drops the user name.
            If CheckBox7.Checked = True Then
                TextBox16.Text = "برنامج نجم للحلول" & c & "نشكر لك تعاملك" & c & TextBox3.Text.Trim & c & "رقم الاتصال:" & TextBox5.Text.Trim & c & "رقم تقرير الدعم الفني:" & ToolStripTextBox1.Text.Trim & c & "الحالة: " & ComboBox1.Text & c & TextBox7.Text.Trim & c & "للاستفسار الاتصال على" & c & "011 5550100"
                ' The prefix depends on the country in Label44. For Saudi Arabia, Val strips
                ' leading zeros, so "0501234567" becomes "966501234567". Syria's 963 is prepended
                ' to the text as typed, and any other country is sent unchanged.
                If Label44.Text = "السعودية" Then
                    urll = "966" & Val(TextBox2.Text.Trim)
                ElseIf Label44.Text = "سوريا" Then
                    urll = "963" & TextBox2.Text.Trim
                Else
                    urll = TextBox2.Text.Trim
                End If
                ' The message is converted again because TextBox16 now holds the customer text.
                sms = Conv_Uni_hex(TextBox16.Text.Trim)
                url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & send_name & "&mobile=" & urll & "&message=" & sms & ""
                Dim webControl2 As New WebBrowser
                Release_when_done(webControl2)
                webControl2.Navigate(url)
                txt_sms_l1 = TextBox16.Text.Trim.Length
                txt_sms_l1 = txt_sms_l1 / 70
                txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                Call insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                strSQL2 = "select * from " & acc_num1 & " order by taa02"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 1000 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    serr = data_row2.Item("serial")
                    Call delet_record1_1(acc_num1, "serial", serr)
                End If
                Call insert_record1_1(acc_num1, "1", miladi_date, urll, TextBox16.Text.Trim, ar, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")


                ' A second customer number in Label34 gets its own copy only when it is non-blank
                ' and differs from TextBox2. Here Val is applied for both Saudi Arabia and Syria,
                ' so leading zeros are dropped in both cases.
                If TextBox2.Text.Trim <> Label34.Text AndAlso Label34.Text.Trim <> "" Then
                    If Label44.Text = "السعودية" Then
                        urll = "966" & Val(Label34.Text)
                    ElseIf Label44.Text = "سوريا" Then
                        urll = "963" & Val(Label34.Text)
                    Else
                        urll = Label34.Text.Trim
                    End If
                    sms = Conv_Uni_hex(TextBox16.Text.Trim)
                    url = "https://api-server14.com/api/send.aspx?apikey=YOUR_API_KEY&language=3&sender=" & send_name & "&mobile=" & urll & "&message=" & sms & ""
                    Dim webControl5 As New WebBrowser
                    Release_when_done(webControl5)
                    webControl5.Navigate(url)
                    txt_sms_l1 = TextBox16.Text.Trim.Length
                    txt_sms_l1 = txt_sms_l1 / 70
                    txt_sms_l = System.Math.Ceiling(txt_sms_l1)
                    Call insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
                    strSQL2 = "select * from " & acc_num1 & " order by taa02"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 1000 Then
                        data_row2 = data_set2.Tables(0).Rows(0)
                        serr = data_row2.Item("serial")
                        Call delet_record1_1(acc_num1, "serial", serr)
                    End If
                    Call insert_record1_1(acc_num1, "1", miladi_date, urll, TextBox16.Text.Trim, ar, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub
End Class
