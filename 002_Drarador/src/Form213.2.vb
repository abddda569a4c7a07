' Runs a maintenance report form. A reset routine numbers the next report from drarador38, clears
' the fields, and fills the two grids and the technician list. A request number typed into
' TextBox5, or passed in through ff208_number1, pulls that request's details from drarador46 into
' the labels and combo boxes. Saving checks the SMS account in tab02 and its balance, then maps
' the combo box texts to codes. It calls saave for a new report (boi "n") or updatee for an
' existing one (boi "o"), writes the request status back to drarador46, and calls smms when
' send_sms is 1. State is shared through module-level fields such as boi, bba, send_sms and the
' data adapters, so the reset must run before a save takes the new-report path.
Imports System
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form213
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form for a new report. The next number is one more than taa01 of the top
    ''' drarador38 row ordered descending, or 1 when the table is empty; a top row with taa01 57
    ''' gives 58, stored in both ToolStripTextBox1 and bba. boi "n" marks the form as holding a new
    ''' report, which ToolStripButton2_Click uses to choose saave over updatee.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.ToolStripLabel4.Text = user_name
            strSQL1 = "select top 1 * from drarador38 order by taa01 DESC"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count() - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Val yields 0 for text that does not start with a number, so such a top row makes
                ' the next number 1.
                taab = CInt(Val(data_row1("taa01")))
                taab = taab + 1
            Else
                taab = 1
            End If
            Me.ToolStripTextBox1.Text = CStr(taab)
            bba = CInt(ToolStripTextBox1.Text)
            boi = "n"

            Me.ToolStripLabel5.Visible = False
            Me.ToolStripLabel4.Text = user_name
            Me.TextBox5.Text = ""
            Me.TextBox11.Text = ""
            Me.CheckBox7.Checked = True
            Me.DateTimePicker1.Value = Now
            Me.DateTimePicker2.Value = Now
            Me.TextBox6.Text = ""
            Me.ListView1.Visible = False
            Me.TextBox3.Text = ""
            Me.ListView2.Visible = False
            Me.TextBox4.Text = ""
            Me.Label38.Text = ""
            Me.Label37.Text = ""
            Me.Label52.Text = ""
            Me.Label59.Text = ""

            ' Each combo box falls back to its first item; a box with no items throws here, and
            ' the Catch reports it and ends the reset early.
            Me.ComboBox4.Text = CStr(Me.ComboBox4.Items(0))
            Me.ComboBox6.Text = CStr(Me.ComboBox6.Items(0))

            Me.Label60.Text = ""
            Me.Label35.Text = ""
            Me.Label1.Text = ""
            Me.Label46.Text = ""
            Me.Label9.Text = ""
            Me.Label47.Text = ""
            Me.Label34.Text = ""
            Me.Label50.Text = ""
            Me.Label21.Text = ""
            Me.Label16.Text = ""
            Me.Label32.Text = ""
            Me.Label19.Text = ""
            Me.Label15.Text = ""
            Me.Label41.Text = ""
            Me.Label43.Text = ""
            Me.Label40.Text = ""

            ' DataGridView2 gets one row per libraa15 record with taa01 '1', holding taa02 in the
            ' first column, so 3 records add 3 rows. With no records, 50 blank rows are added
            ' instead.
            Me.DataGridView2.Rows.Clear()
            strSQL2 = "select * from libraa15 where taa01 ='1' "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count() - 1
            If kk2 >= 0 Then
                Me.DataGridView2.Rows.Add(kk2 + 1)
                For tt As Integer = 0 To kk2
                    Me.DataGridView2.Rows(tt).Cells(0).Value = data_set2.Tables(0).Rows(tt).Item("taa02")
                Next
                data_set2.Reset()
            Else
                Me.DataGridView2.Rows.Add(50)
            End If
            ' Colouring and numbering run only after the rows are added, because both walk the
            ' grid's current Rows collection.
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)


            ' Same fill as DataGridView2, but from libraa15 records with taa01 '2'.
            Me.DataGridView1.Rows.Clear()
            strSQL2 = "select * from libraa15 where taa01 ='2' "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count() - 1
            If kk2 >= 0 Then
                Me.DataGridView1.Rows.Add(kk2 + 1)
                For zz As Integer = 0 To kk2
                    Me.DataGridView1.Rows(zz).Cells(0).Value = data_set2.Tables(0).Rows(zz).Item("taa02")
                Next
                data_set2.Reset()
            Else
                Me.DataGridView1.Rows.Add(50)
            End If
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            Me.TextBox7.Text = ""
            Me.TextBox2.Text = ""
            Me.TextBox8.Text = ""
            Me.TextBox9.Text = ""
            Me.Label52.Text = ""
            Me.TextBox14.Text = ""
            Me.ComboBox5.Text = CStr(Me.ComboBox5.Items(0))

            ' The technician list is rebuilt from employee rows with agent '2', sorted by nan;
            ' ToolStripButton2_Click refuses to save while ComboBox2 is empty.
            Me.ComboBox2.Items.Clear()
            strSQL2 = "select * from employee where agent = '2' order by nan"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count() - 1
            For x As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(x)
                Me.ComboBox2.Items.Add(data_row2("nan"))
            Next

            Me.TextBox5.Select() : Me.TextBox5.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Only Enter (character 13) triggers a load. Val takes the leading number of the trimmed text,
    ''' so "15 x" loads request 15 and empty text loads request 0. The CStr/CInt round trip rounds a
    ''' fraction, so "2.7" becomes 3.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        Dim t1 As String
        If e.KeyChar = ChrW(13) Then
            t1 = CStr(Val(Me.TextBox5.Text.Trim))
            lode_contact(CInt(t1))
        End If
    End Sub

    ''' <summary>
    ''' Fills the request panel from drarador46 for request t1, using the last row returned. Because
    ''' t1 is an Integer, the concatenated SQL holds only digits. When no row matches, the fields
    ''' keep what they showed before, yet ToolStripButton7 is still enabled.
    ''' </summary>
    Public Sub lode_contact(ByVal t1 As Integer)
        Try
            Me.ToolStripButton7.Enabled = True
            strSQL6 = "select * from drarador46 where taa01 = '" & t1 & "' "
            data_adapter6 = New SqlClient.SqlDataAdapter(strSQL6, CSUD)
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count() - 1
            If kk6 >= 0 Then
                data_row6 = data_set6.Tables(0).Rows(kk6)
                ' Each column is converted to String on assignment; a NULL column fails that
                ' conversion, and the Catch reports it, leaving the fields after it unchanged.
                Me.Label56.Text = data_row6("taa02")
                Me.Label57.Text = data_row6("taa05")
                Me.Label35.Text = data_row6("taa27")
                ' dooo1 holds "1" only while TextBox6, TextBox4 and TextBox3 are filled from the
                ' row and is set back to "0" once they are done.
                dooo1 = "1"
                Me.TextBox6.Text = data_row6("taa04")
                Me.TextBox4.Text = data_row6("taa07")
                dooo1 = "1"
                Me.TextBox3.Text = data_row6("taa06")
                dooo1 = "0"
                ' taa08 picks the caption of Label29: 1 or less means maintenance phone, 2
                ' maintenance mobile and 3 email. Any other value leaves the previous caption.
                If Val(data_row6("taa08")) <= 1 Then
                    Me.Label29.Text = "هاتف الصيانة"
                ElseIf Val(data_row6("taa08")) = 2 Then
                    Me.Label29.Text = "جوال الصيانة"
                ElseIf Val(data_row6("taa08")) = 3 Then
                    Me.Label29.Text = "بريد الالكتروني"
                End If

                ' taa22 "1" shows normal maintenance and "2" urgent maintenance; other values
                ' leave Label59 as it was, which after a reset is empty.
                If data_row6("taa22") = "1" Then
                    Me.Label59.Text = "صيانة عادية"

                ElseIf data_row6("taa22") = "2" Then
                    Me.Label59.Text = "صيانة مستعجلة"

                End If

                ' taa29 selects the ComboBox4 item at the value minus one, with 1 or less mapping
                ' to the first item, so 3 shows the third item. Values above 4 leave the box
                ' unchanged.
                If Val(data_row6("taa29")) <= 1 Then
                    Me.ComboBox4.Text = ComboBox4.Items(0)
                ElseIf Val(data_row6("taa29")) = 2 Then
                    Me.ComboBox4.Text = ComboBox4.Items(1)
                ElseIf Val(data_row6("taa29")) = 3 Then
                    Me.ComboBox4.Text = ComboBox4.Items(2)
                ElseIf Val(data_row6("taa29")) = 4 Then
                    Me.ComboBox4.Text = ComboBox4.Items(3)
                End If

                ' taa36 works the same way for ComboBox6, mapping only values up to 2.
                If Val(data_row6("taa36")) <= 1 Then
                    Me.ComboBox6.Text = ComboBox6.Items(0)
                ElseIf Val(data_row6("taa36")) = 2 Then
                    Me.ComboBox6.Text = ComboBox6.Items(1)
                End If

                Me.Label38.Text = data_row6("taa28") 'راقم الاتفاقية
                Me.Label37.Text = data_row6("taa17") 'كود العميل جديد
                Me.Label60.Text = data_row6("taa09") ' الموقع
                ' The location in taa09 also seeds ComboBox5, and taa18 sets the technician shown
                ' in ComboBox2.
                Me.ComboBox5.Text = data_row6("taa09")
                Me.ComboBox2.Text = data_row6("taa18")

                Me.Label1.Text = data_row6("taa11")
                Me.Label46.Text = data_row6("taa30")
                Me.Label47.Text = data_row6("taa31")
                Me.Label9.Text = data_row6("taa13")
                Me.Label34.Text = data_row6("taa25")
                Me.Label50.Text = data_row6("taa32")
                Me.Label21.Text = data_row6("taa14")
                Me.Label16.Text = data_row6("taa12")
                Me.Label19.Text = data_row6("taa16")
                Me.Label41.Text = data_row6("taa33")
                Me.Label32.Text = data_row6("taa26")
                Me.Label15.Text = data_row6("taa15")
                Me.Label43.Text = data_row6("taa35")
                Me.Label40.Text = data_row6("taa34")
                ' The contract state in taa16 colours Label15 and Label19 green for an open
                ' contract and red for an ended one. Other values keep the previous colours, which
                ' no shown code resets between loads.
                If data_row6("taa16") = "عقد مفتوح" Then
                    Me.Label15.ForeColor = Color.DarkGreen
                    Me.Label19.ForeColor = Color.DarkGreen
                ElseIf data_row6("taa16") = "عقد منتهي" Then
                    Me.Label15.ForeColor = Color.Red
                    Me.Label19.ForeColor = Color.Red
                End If
            End If

            Me.TextBox11.Select() : Me.TextBox11.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4625")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row backgrounds starting with Lavender: rows 0, 2 and 4 get Lavender, and rows 1
    ''' and 3 get Ivory. tt remembers the colour just used, and the new-row placeholder, if present,
    ''' is coloured too.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim tt As Integer
        Try
            For r1 As Integer = 0 To dgv.Rows.Count - 1
                If r1 = 0 Then
                    dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Lavender
                    tt = 1
                Else
                    If tt = 1 Then
                        dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Ivory
                        tt = 0
                    Else
                        dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Lavender
                        tt = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1-based numbers into the row headers, skipping the new-row placeholder, so 50 blank
    ''' rows plus the placeholder are numbered 1 to 50. The header width is set to 62 before
    ''' numbering.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim rowNumber As Integer
        Try
            dgv.RowHeadersWidth = 62
            rowNumber = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString
                    rowNumber = rowNumber + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' The reset runs before the ff208_number1 request is loaded, so the reset does not clear the
    ''' loaded fields.
    ''' </summary>
    Private Sub Form213_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Call Chk_sms_acc()
            Call Chk_sms_change()
            If ff208_number2 < 1 Then
                Me.ToolStripButton1_Click(sender, e)
            End If
            If ff208_number1 >= 1 Then
                Me.TextBox5.Text = ff208_number1
                lode_contact(Val(Me.TextBox5.Text.Trim))
                ff208_number1 = 0
            End If
            ' Only numbers of 1 or more open an existing report; anything lower starts a new one
            ' before the request is loaded. Both ff208 values are zeroed after use so the next
            ' opening of the form does not reuse them.
            If ff208_number2 >= 1 Then
                Me.ToolStripTextBox1.Text = ff208_number2
                ' The existing report number goes into ToolStripTextBox1, and its Leave handler is
                ' called directly because no focus change happens during load.
                Me.ToolStripTextBox1_Leave(sender, e)
                ff208_number2 = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the report in a fixed order: SMS account check, technician check, confirmation prompt,
    ''' and conversion of dates and combo texts into shared fields. Then it calls saave or updatee,
    ''' writes the status to drarador46, and sends the optional SMS. Any exception is reported once
    ''' with no retry.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try

            ' The SMS account is looked up on the CSED connection with bas242 and bas241 as
            ' parameters; If(x, "") turns Nothing into an empty string, so each parameter always
            ' has a value.
            strSQL1 = "select * from tab02 where taa11 = @taa11 and taa10 = @taa10"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSED)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa11", If(bas242, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa10", If(bas241, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count() - 1
            ' Only exactly one matching row counts as an account; zero rows and several rows both
            ' fall to the Else branch.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                acc_num = data_row1("taa01")
                send_name = data_row1("taa14")
                ' acc_num becomes "A" plus taa01, replacing the plain value set just above, and
                ' acc_num1 becomes "B" plus taa01, so taa01 12 gives A12 and B12. The balance is
                ' read from tot_sms under acc_num.
                acc_num = "A" & data_row1("taa01")
                acc_num1 = "B" & data_row1("taa01")
                ' A positive balance sets send_sms to 1. Otherwise send_sms becomes 2 and a
                ' message appears in Arabic (close_lan 1 or 3) or English (2), but saving
                ' continues.
                If CInt(tot_sms(acc_num)) > 0 Then
                    send_sms = 1
                Else
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("عفوا لقد نفذ رصيد الرسائل الخاص بكم الرجاء الاتصال بقسم المبيعات لاعادة الشحن", 10, "تنبيه")
                        send_sms = 2
                    ElseIf close_lan = "2" Then
                        MsgBox("Sorry you have carried out your messages balance, please contact our sales department for re-charging", 10, "warning")
                        send_sms = 2
                    End If
                End If
            Else
                ' Without an account, the save stops only when close_lan is 1, 2 or 3. With any
                ' other value it carries on, and send_sms keeps its earlier value.
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التأكد من اسم المستخدم وكلمة السر في حال كنت تملك اشتراك في خدمة الرسائل او اتصل على المبيعات للحصول على الخدمة", 10, "تنبيه")
                    Exit Sub
                ElseIf close_lan = "2" Then
                    MsgBox("Please make sure the user name and password in case you have participate in the messaging service or contact sales for service", 10, "warning")
                    Exit Sub
                End If
            End If

            If Me.ComboBox2.Text.Trim = "" Then
                MsgBox("يجب ادخال اسم فني الصيانة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Me.ComboBox2.Select() : Me.ComboBox2.Focus()
                Exit Sub
            End If
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' A new DateTimePicker just holds the current time, read once so the save date and
            ' both save time strings agree.
            Dim dtp As New DateTimePicker
            dtp.Value = Now()

            ' In a custom format, "/" is the culture's date separator and tt the culture's AM/PM
            ' designator. On an English culture, 14:05 gives rte2 "02:05 PM" and rte3 "14:05".
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            rte2 = Me.DateTimePicker2.Value.ToString("hh:mm tt")
            rte3 = Me.DateTimePicker2.Value.ToString("HH:mm")

            save_d = Format(dtp.Value, "yyyy/MM/dd")
            save_t = dtp.Value.ToString("HH:mm")
            save_t1 = dtp.Value.ToString("hh:mm tt")

            ' EndEdit commits any cell still in edit mode, so both grids hold the typed values
            ' before the save runs.
            Me.DataGridView1.EndEdit()
            Me.DataGridView2.EndEdit()
            ' ComboBox4 maps external, internal, remote (internet) and phone maintenance to "1" to
            ' "4". ComboBox5 maps closed, open for maintenance and open for the client to "1" to
            ' "3". ComboBox6 maps periodic, emergency and normal visits to "N", "U" and "A". Text
            ' that matches none leaves the field with its previous value.
            If Me.ComboBox4.Text = "صيانة خارجية" Then
                vist_kind11 = "1"
            ElseIf Me.ComboBox4.Text = "صيانة داخلية" Then
                vist_kind11 = "2"
            ElseIf Me.ComboBox4.Text = "تحكم عن بعد - انترنيت" Then
                vist_kind11 = "3"
            ElseIf Me.ComboBox4.Text = "هاتف" Then
                vist_kind11 = "4"
            End If
            If Me.ComboBox5.Text = "تقرير مغلق" Then
                rep_end = "1"
            ElseIf Me.ComboBox5.Text = "تقرير مفتوح صيانة" Then
                rep_end = "2"
            ElseIf Me.ComboBox5.Text = "تقرير مفتوح عميل" Then
                rep_end = "3"
            End If
            If Me.ComboBox6.Text = "زيارة دورية" Then
                vist_kind = "N"
            ElseIf Me.ComboBox6.Text = "زيارة طارئة" Then
                vist_kind = "U"
            ElseIf Me.ComboBox6.Text = "زيارة عادية" Then
                vist_kind = "A"
            End If
            If Me.CheckBox7.Checked = True Then chh7 = 1 Else chh7 = 0

            ' The new-report path saves with saave and then resets the form for the next number.
            ' The status update and SMS run only when saved_ok is true, and a boi other than "n"
            ' or "o" saves nothing.
            If boi = "n" Then
                saave()
                If Not saved_ok Then Exit Sub
                If Me.ComboBox5.Text = "تقرير مغلق" Then
                    ' Request status in drarador46.taa23 is 2 for a closed report, 3 for open for
                    ' maintenance and 4 for open for the client. It is written only after the
                    ' report itself is saved.
                    update_record1("drarador46", "taa23", "2", "taa01", Val(Me.TextBox5.Text.Trim))
                ElseIf Me.ComboBox5.Text = "تقرير مفتوح صيانة" Then
                    update_record1("drarador46", "taa23", "3", "taa01", Val(Me.TextBox5.Text.Trim))
                ElseIf Me.ComboBox5.Text = "تقرير مفتوح عميل" Then
                    update_record1("drarador46", "taa23", "4", "taa01", Val(Me.TextBox5.Text.Trim))
                End If
                If send_sms = 1 Then
                    smms()
                End If
                ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                ' The existing-report path updates report bba and, unlike the new-report path,
                ' leaves the form showing that report afterwards; a bba of 0 or less saves
                ' nothing.
                If bba <= 0 Then
                    Exit Sub
                Else
                    updatee(bba)
                    If Not saved_ok Then Exit Sub
                    If Me.ComboBox5.Text = "تقرير مغلق" Then
                        update_record1("drarador46", "taa23", "2", "taa01", Val(Me.TextBox5.Text.Trim))
                    ElseIf Me.ComboBox5.Text = "تقرير مفتوح صيانة" Then
                        update_record1("drarador46", "taa23", "3", "taa01", Val(Me.TextBox5.Text.Trim))
                    ElseIf Me.ComboBox5.Text = "تقرير مفتوح عميل" Then
                        update_record1("drarador46", "taa23", "4", "taa01", Val(Me.TextBox5.Text.Trim))
                    End If
                    If send_sms = 1 Then
                        smms()
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub

End Class
