' Runs a license-application form. Text-change handlers show a warning label beside any field that
' is too short, and chrty1 enables the submit button only while every warning label is hidden.
' ButtonX6_Click checks those labels again in a fixed order, focuses the first incomplete field,
' turns the two combo-box choices into a numeric code and a text code, and passes everything to
' insert_record26. Three radio-button handlers set towak1 and fill or clear the display labels.
' fghtyh1 and test559 query the table named by drB001 through the shared strSQL1, data_adapter1,
' data_set1 and kk1, and each query replaces their contents.
Imports System.Data.SqlClient
Imports Drarador.Module5
Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged fires both when a button is checked and when it is unchecked. So this handler
    ''' branches on whichever of RadioButton11 to RadioButton15 is checked now, not on its own
    ''' button. towak1 receives a two-letter code for that choice.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton12.CheckedChanged
        Try
            If RadioButton15.Checked = True Then

                towak1 = "ZA"
                ' Takes the last seven characters of t_da51 and prefixes "DP", so "AB1234567"
                ' becomes "DP1234567". If t_da51 has fewer than seven characters, Substring
                ' throws, and the Catch below shows the message instead.
                acc_code1 = "DP" & t_da51.Substring(t_da51.Length - 7, 7)
                Label9.Text = acc_code1
            ElseIf RadioButton11.Checked = True Then
                towak1 = "WD"

                ' Label6 shows whatever fgh returns for the trimmed TextBox3 text.
                Label6.Text = fgh(TextBox3.Text.Trim())

            ElseIf RadioButton12.Checked = True Then
                towak1 = "NA"
                TextBox1.Enabled = True
                TextBox2.Enabled = True
            ElseIf RadioButton13.Checked = True Then
                towak1 = "AZ"

                Label8.Text = tarkhname
                Label10.Text = acc_code

            ElseIf RadioButton14.Checked = True Then
                towak1 = "WS"

                Label11.Text = acc_code
                Label44.Text = tarkhname
            End If
        Catch ex As Exception
            ' Every handler reports its exception with its own code in the title, such as A5643,
            ' which identifies the handler that failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5643")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same branching as RadioButton12_CheckedChanged. This version also clears the labels
    ''' and text boxes that belong to the other choices, so only the selected option's values stay
    ''' visible.
    ''' </summary>
    Private Sub RadioButton13_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton13.CheckedChanged
        Try
            If RadioButton15.Checked = True Then

                towak1 = "ZA"
                ' Reads from what20 rather than t_da51 and stores into acc1_code1. It still keeps
                ' the last seven characters after "DP" and throws on a string shorter than seven.
                acc1_code1 = "DP" & what20.Substring(what20.Length - 7, 7)
                Label9.Text = acc1_code1
                Label6.Text = ""

            ElseIf RadioButton11.Checked = True Then
                towak1 = "WD"
                Label9.Text = ""
                Label6.Text = fgh(TextBox3.Text.Trim())
                TextBox1.Text = ""
                TextBox2.Text = ""
                Label10.Text = ""
                Label8.Text = ""
                Label11.Text = ""
            ElseIf RadioButton12.Checked = True Then
                towak1 = "NA"
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                ' GetSetting returns the empty default when a key is absent. code_5002 ends up
                ' holding the result of the last read.
                code_5002 = GetSetting("xday2n", "software", "update1", "")
                code_5002 = GetSetting("xday2n", "software", "update2", "")
                ' fghtyh1 receives all three trimmed texts, but only the first one reaches its
                ' query.
                fghtyh1(TextBox3.Text.Trim(), TextBox1.Text.Trim(), TextBox2.Text.Trim())
            ElseIf RadioButton13.Checked = True Then
                towak1 = "AZ"
                Label9.Text = ""
                Label6.Text = ""
                TextBox1.Text = ""
                TextBox2.Text = ""
                Label10.Text = acc_code
                Label8.Text = tarkhname
                Label11.Text = ""

            ElseIf RadioButton14.Checked = True Then
                towak1 = "WS"

                Label11.Text = acc_code
                Label44.Text = tarkhname
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5642")
        End Try
    End Sub
    ''' <summary>
    ''' Has the most complete clearing of the three radio handlers. Here the "WS" branch also blanks
    ''' Label10 and Label8, and the "AZ" branch blanks Label44.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton14.CheckedChanged
        Try

            If RadioButton15.Checked = True Then

                towak1 = "ZA"
                acc_code1 = "DP" & t_da51.Substring(t_da51.Length - 7, 7)
                Label9.Text = acc_code1
            ElseIf RadioButton11.Checked = True Then
                towak1 = "WD"
                Label9.Text = ""
                Label6.Text = fgh(TextBox3.Text.Trim())
                TextBox1.Text = ""
                TextBox2.Text = ""
                Label10.Text = ""
                Label8.Text = ""
                Label11.Text = ""
            ElseIf RadioButton12.Checked = True Then
                towak1 = "NA"


                fghtyh1(TextBox3.Text.Trim(), TextBox1.Text.Trim(), TextBox2.Text.Trim())
            ElseIf RadioButton13.Checked = True Then
                towak1 = "AZ"
                Label9.Text = ""
                Label6.Text = ""
                TextBox1.Text = ""
                TextBox2.Text = ""
                Label10.Text = acc_code
                Label8.Text = tarkhname
                Label11.Text = ""
                Label44.Text = ""
            ElseIf RadioButton14.Checked = True Then
                towak1 = "WS"
                Label10.Text = ""
                Label8.Text = ""
                Label11.Text = acc_code
                Label44.Text = tarkhname
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5641")
        End Try
    End Sub
    ''' <summary>
    ''' Submits the application. The warning-label checks run in a fixed order, and the first one
    ''' that is visible shows a message in the current language, focuses its field and exits.
    ''' Finally still resets the cursor after each Exit Sub.
    ''' </summary>
    Private Sub ButtonX6_Click(sender As Object, e As EventArgs) Handles ButtonX6.Click
        Try

            Cursor = Cursors.WaitCursor

            If Label38.Visible = True Then
                ' A close_lan of "1" or "3" selects Arabic and "2" selects English. Any other
                ' value shows no message, but the focus still moves and the handler still exits.
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء ادخال اسم المنشأة التجاري كاملا", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter the full company name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                TextBox4.Select()
                TextBox4.Focus()
                TextBox4.SelectAll()
                Exit Sub
            End If

            If Label39.Visible = True Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء ادخال اسم العميل كاملا", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter the customer's full name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                TextBox5.Select()
                TextBox5.Focus()
                TextBox5.SelectAll()
                Exit Sub
            End If
            If Label41.Visible = True Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء ادخال اسم البلد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter the country name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                ' ComboBox2 and ComboBox3 are focused without SelectAll, unlike the text boxes.
                ComboBox2.Select()
                ComboBox2.Focus()

                Exit Sub
            End If
            If Label40.Visible = True Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء ادخال اسم المدينة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter the city name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

                ComboBox3.Select()
                ComboBox3.Focus()

                Exit Sub
            End If

            If Label42.Visible = True Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء ادخال رقم الجوال ومفتاح الدولة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter your mobile number and country code", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                TextBox8.Select()
                TextBox8.Focus()
                TextBox8.SelectAll()
                Exit Sub
            End If
            If Label43.Visible = True Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء ادخال البريد الالكتروني", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please enter your email", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectAll()
                Exit Sub
            End If
            ' hghy and nowx are the submission time and date, while jhfhg1 and hhjjk always come
            ' from DateTimePicker1.
            Dim hghy, jhfhg1, hhjjk, seg1, nowx As String
            Dim seg2 As Integer
            ' The query on libraf001 acts only as a probe. If it succeeds, the timestamps come
            ' from the local clock. If it fails, they fall back to the picker value, so the
            ' submission still proceeds.
            Try
                strSQL1 = "select * from libraf001 where taa01 ='1'"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSAD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                hghy = Format(Now, "h:mm:ss tt")
                nowx = Format(Now, "yyyy/MM/dd")
            Catch ex As Exception
                hghy = Format(DateTimePicker1.Value, "h:mm:ss tt")
                nowx = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            End Try
            jhfhg1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            hhjjk = Format(DateTimePicker1.Value, "h:mm:ss tt")
            ' Each license type is matched by either its Arabic or its English text. An unmatched
            ' or empty choice falls through to 14.
            If ComboBox4.Text = "ترخيص نقاط بيع محدود" Or ComboBox4.Text = "Points Of Sale Limited License" Then
                seg2 = 11
            ElseIf ComboBox4.Text = "ترخيص ادارة املاك محدود" Or ComboBox4.Text = "Real Estate Asset Management Limited License" Then
                seg2 = 12
            ElseIf ComboBox4.Text = "ترخيص محاسبة عامة" Or ComboBox4.Text = "General Financial License" Then
                seg2 = 13
            ElseIf ComboBox4.Text = "ترخيص محاسبة ومستودعات" Or ComboBox4.Text = "Financial And Warehouse License" Then
                seg2 = 14
            ElseIf ComboBox4.Text = "ترخيص محاسبة وتكاليف صناعية عامة" Or ComboBox4.Text = "Financial And General Industrial Costs License" Then
                seg2 = 15
            ElseIf ComboBox4.Text = "ترخيص محاسبة وتكاليف صناعية متقدمة" Or ComboBox4.Text = "Financial And Advanced Industrial Costs License" Then
                seg2 = 16
            Else
                seg2 = 14
            End If
            ' Any unrecognised delivery choice defaults to "Online".
            If ComboBox5.Text = "ترخيص اونلاين جديد  ثابت على الجهاز" Or ComboBox5.Text = "New Online License Fixed On The Device" Then
                seg1 = "Online"
            ElseIf ComboBox5.Text = "ترخيص محلي جديد ثابت على الجهاز" Or ComboBox5.Text = "New Local License Fixed On The Device" Then
                seg1 = "Fixed"
            ElseIf ComboBox5.Text = "USBترخيص جديد متحرك دنغل" Or ComboBox5.Text = "New License Dongle USB" Then
                seg1 = "USB"
            Else
                seg1 = "Online"
            End If
            ' Arguments are positional, so their order must match insert_record26's parameters.
            ' Val keeps only a leading number, so a dialing code "966" and a mobile "0501234567"
            ' become 966 and 501234567. Their concatenation is "966501234567", which drops the
            ' leading zero.
            insert_record26(drA002, "1", TextBox4.Text.Trim(), TextBox5.Text.Trim(), ComboBox2.Text, ComboBox3.Text, Val(TextBox9.Text.Trim()), Val(TextBox8.Text.Trim()), Val(TextBox9.Text.Trim()) & Val(TextBox8.Text.Trim()), TextBox10.Text.Trim(), "n", seg1, f_disk, nowx, "", "", "", f_disk1, f_disk2, hghy, jhfhg1, seg2, hhjjk, ComboBox6.Text.Trim(), TextBox6.Text.Trim(), ComboBox7.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            If close_lan = "1" Or close_lan = "3" Then
                MsgBox("شكرا لاختياركم برنامج ليبرا للمحاسبة تم تقديم طلب ترخيص جديد بنجاح سوف يتم التواصل معك قريبا من قبل ممثل خدمة العملاء", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ElseIf close_lan = "2" Then
                MsgBox("Thank you for choosing the Drarador accounting program. A new license application has been successfully submitted. A customer service representative will contact you shortly", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
            ' Disabling the button after a successful insert stops a second submission of the same
            ' application.
            ButtonX6.Enabled = False
            Me.Cursor = Cursors.Default
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5701")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills TextBox9 with the telephone dialing code for each listed country, such as "966" or
    ''' "20". Any other country leaves TextBox9 unchanged. Setting TextBox9.Text raises
    ''' TextBox9_TextChanged, which updates the mobile warning.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try

            If ComboBox2.Text = "السعودية" Then
                TextBox9.Text = "966"
            ElseIf ComboBox2.Text = "الإمارات" Then
                TextBox9.Text = "971"
            ElseIf ComboBox2.Text = "البحرين" Then
                TextBox9.Text = "973"
            ElseIf ComboBox2.Text = "قطر" Then
                TextBox9.Text = "974"
            ElseIf ComboBox2.Text = "الكويت" Then
                TextBox9.Text = "965"
            ElseIf ComboBox2.Text = "سلطنة عمان" Then
                TextBox9.Text = "968"
            ElseIf ComboBox2.Text = "مصر" Then
                TextBox9.Text = "20"
            ElseIf ComboBox2.Text = "سورية" Then
                TextBox9.Text = "963"
            End If
            ' Repeats the length rule from ComboBox2_TextChanged, so choosing from the list
            ' updates the warning and button state right away.
            If ComboBox2.Text.Trim().Length <= 2 Then
                Label41.Visible = True
            Else
                Label41.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5703")
        End Try
    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click

        ' Forwards the click, with the same sender and event arguments, to ToolStripButton1_Click.
        ToolStripButton1_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Finds the newest row in the drB001 table whose taa02 equals t1, ordered by taa01 descending.
    ''' If the query succeeds, the function returns "Demo1000001" whether or not a row is found. If
    ''' the query or CInt on taa01 throws, it shows a message and returns Nothing, because the
    ''' function has no declared type.
    ''' </summary>
    Public Function fghtyh1(t1 As String, t2 As String, t3 As String)
        Try
            strSQL1 = "select top 1 * from " & drB001 & " where taa02 = @taa02 order by taa01 DESC"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSAD)
            ' If(t1, "") sends an empty string instead of Nothing, so the parameter always has a
            ' value.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim code_5020 As String
            If kk1 < 0 Then
                code_5020 = "Demo1000001"
            ElseIf kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                code_5020 = CInt(data_row1("taa01")) + 1
                code_5020 = "Demo1000001"
            Else
                code_5020 = "Demo1000001"
            End If
            Return code_5020
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5649")
        End Try
    End Function
    ''' <summary>
    ''' Controls whether ButtonX6 can be used. The button stays disabled while any of these warning
    ''' labels is visible. This list also includes Label49, Label50 and Label51, which
    ''' ButtonX6_Click does not check.
    ''' </summary>
    Private Sub chrty1()
        Try
            If Label38.Visible = True Or Label39.Visible = True _
Or Label49.Visible = True Or Label40.Visible = True _
Or Label41.Visible = True Or Label50.Visible = True _
Or Label51.Visible = True Or Label42.Visible = True _
Or Label43.Visible = True Then
                ButtonX6.Enabled = False
            Else
                ButtonX6.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5662")
        End Try
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Try
            ' A name of three characters or fewer after trimming counts as incomplete. "Abc" shows
            ' the warning and "Acme" hides it.
            If TextBox4.Text.Trim().Length <= 3 Then
                Label38.Visible = True
            Else
                Label38.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5653")
        End Try
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try
            If TextBox5.Text.Trim().Length <= 3 Then
                Label39.Visible = True
            Else
                Label39.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5654")
        End Try
    End Sub

    Private Sub ComboBox2_TextChanged(sender As Object, e As EventArgs) Handles ComboBox2.TextChanged
        Try
            ' A country needs at least three characters, while the city in ComboBox3_TextChanged
            ' needs at least four.
            If ComboBox2.Text.Trim().Length <= 2 Then
                Label41.Visible = True
            Else
                Label41.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5655")
        End Try
    End Sub

    Private Sub ComboBox3_TextChanged(sender As Object, e As EventArgs) Handles ComboBox3.TextChanged
        Try
            If ComboBox3.Text.Trim().Length <= 3 Then
                Label40.Visible = True
            Else
                Label40.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5656")
        End Try
    End Sub

    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        Try
            ' The warning shows only when both parts are short. Code "966" (three characters) with
            ' number "123456" (six) shows it. Number "5012345" (seven) hides it, even if the code
            ' is empty. TextBox8_TextChanged applies the same test, so editing either box updates
            ' the result.
            If TextBox9.Text.Trim().Length <= 3 And TextBox8.Text.Trim().Length <= 6 Then
                Label42.Visible = True
            Else
                Label42.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5657")
        End Try
    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Try
            If TextBox9.Text.Trim().Length <= 3 And TextBox8.Text.Trim().Length <= 6 Then
                Label42.Visible = True
            Else
                Label42.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5658")
        End Try
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Try
            If TextBox10.Text.Trim().Length <= 5 Then
                Label43.Visible = True
            Else
                Label43.Visible = False
            End If
            chrty1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5659")
        End Try
    End Sub
    ''' <summary>
    ''' Returns 5 when at least one row in the drB001 table has taa91 equal to t1, and 0 otherwise.
    ''' Because tyj starts at 0, a failed query shows its message and also returns 0.
    ''' </summary>
    Public Function test559(ByVal t1 As String)
        Dim tyj As Integer = 0
        Try

            strSQL1 = "select * from " & drB001 & " where taa91= @taa91 "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSAD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa91", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the row count minus one, so -1 means no row matched.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                tyj = 5
            Else
                tyj = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5690")

        End Try
        Return tyj
    End Function


End Class
