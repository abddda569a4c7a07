' Sends SMS messages from a Windows form to one typed number, one customer picked by search, a
' customer group, every customer, or rows checked in a list. Customer rows come from drarador027
' over CSUD and message templates from libraa11. Each send goes through arsal_sms, which builds a
' hex-encoded request for a hidden WebBrowser and then writes two rows over CSED: a charge row in
' acc_num and a per-message row in acc_num1. ButtonX2_Click checks the account and then, before
' every single send, calls Chk_sms_change and requires bllance_sms to be 1. ToolStripButton1_Click
' resets the form and is run on load and after every send attempt.
Imports System.Data.SqlClient
Imports System.IO.File
Public Class Form139

    ''' <summary>
    ''' Color table handed to the ToolStrip renderer in Form139_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring

    Dim data_adapter14 As SqlDataAdapter
    Dim data_set14 As New DataSet
    Dim data_row14 As DataRow
    Dim strSQL14 As String
    Dim kk14 As Integer

    Dim data_adapter33 As SqlDataAdapter
    Dim data_set33 As New DataSet
    Dim data_row33 As DataRow
    Dim strSQL33 As String
    Dim kk33 As Integer

    Dim data_adapter As SqlDataAdapter
    Dim data_adapter191 As SqlDataAdapter
    Dim data_set As New DataSet
    Dim data_set191 As New DataSet
    Dim data_row As DataRow
    Dim data_row191 As DataRow
    Dim strSQL, strSQL191 As String
    Dim kk, kk191 As Integer
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter4, data_adapter5 As SqlDataAdapter
    Dim data_set1, data_set2, data_set4, data_set5, data_set6, data_set7, data_set8, data_set9, data_set10 As New DataSet
    Dim data_set11, data_set12 As New DataSet
    Dim data_row2 As DataRow
    Dim data_row4, data_row5 As DataRow
    Dim strSQL2, strSQL3, strSQL4, strSQL5 As String
    Dim kk1, kk2, kk4, kk5 As Integer

    Dim data_adapter6 As SqlDataAdapter
    Dim data_row6 As DataRow
    Dim strSQL6 As String
    Dim kk6 As Integer

    Dim data_adapter7 As SqlDataAdapter
    Dim data_row7 As DataRow
    Dim kk7 As Integer

    Dim data_adapter8 As SqlDataAdapter
    Dim data_row8 As DataRow
    Dim strSQL8 As String
    Dim kk8 As Integer


    Dim data_adapter9 As SqlDataAdapter
    Dim data_row9 As DataRow
    Dim strSQL9 As String
    Dim kk9 As Integer

    Dim data_adapter10 As SqlDataAdapter
    Dim data_row10 As DataRow
    Dim strSQL10 As String
    Dim kk10 As Integer

    Dim data_adapter11 As SqlDataAdapter
    Dim data_row11 As DataRow
    Dim strSQL11 As String
    Dim kk11 As Integer

    Dim data_adapter12 As SqlDataAdapter
    Dim data_row12 As DataRow
    Dim strSQL12 As String
    Dim kk12 As Integer

    Dim data_adapter13 As SqlDataAdapter
    Dim data_set13 As New DataSet
    Dim data_row13 As DataRow
    Dim strSQL13 As String
    Dim kk13 As Integer

    Dim data_adapter15 As SqlDataAdapter
    Dim data_set15 As New DataSet
    Dim data_row15 As DataRow
    Dim strSQL15 As String
    Dim kk15 As Integer

    Dim data_adapter16 As SqlDataAdapter
    Dim data_adapter17 As SqlDataAdapter
    Dim data_adapter18 As SqlDataAdapter
    Dim data_adapter19 As SqlDataAdapter
    Dim data_set16 As New DataSet
    Dim data_set17 As New DataSet
    Dim data_set18 As New DataSet
    Dim data_set19 As New DataSet
    Dim data_row16 As DataRow
    Dim data_row17 As DataRow
    Dim data_row18 As DataRow
    Dim data_row19 As DataRow
    Dim strSQL16, strSQL17, strSQL18, strSQL19 As String
    Dim kk16, kk17, kk18, kk19 As Integer

    ''' <summary>
    ''' One shared ListViewItem that every list-filling loop reassigns to the row it has just added,
    ''' so its sub-items can be appended.
    ''' </summary>
    Dim item As New ListViewItem
    Dim mtg, mtg1, serr As Integer
    Dim urlll, strtd, time_d, mob, msg1 As String
    Dim n_tzk1, n_tzk11 As String
    Dim m400, h400, datese1 As String
    ''' <summary>
    ''' Guard flag: set to 1 while ListView3_DoubleClick writes into TextBox3 and TextBox4, so their
    ''' TextChanged handlers skip the search instead of reopening the suggestion list.
    ''' </summary>
    Dim ddff As Integer = 0
    ''' <summary>
    ''' Group name of the current row and of the previous row, used to drop repeated groups while
    ''' ComboBox1 is filled.
    ''' </summary>
    Dim r1_n2, r1_n1 As String

    ''' <summary>
    ''' Resets inputs, counters and the search popup to their defaults, selects the single-customer
    ''' mode, and reloads both combo boxes from the database.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            TextBox1.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox2.Text = ""
            ComboBox1.Text = ""
            Label5.Text = "0"
            Label8.Text = "0"
            TextBox5.Text = bas244
            ListView3.Visible = False
            RadioButton5.Checked = True
            Label6.Text = ""

            ' Fills the template list with every taa02 value from libraa11 in taa01 order;
            ' ComboBox2_SelectedIndexChanged later copies the chosen text into the message box.
            ComboBox2.Items.Clear()
            strSQL17 = "select * from libraa11 order by taa01 "
            data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
            data_set17 = New DataSet
            data_adapter17.Fill(data_set17)
            kk17 = data_set17.Tables(0).Rows.Count - 1

            For i As Integer = "0" To kk17
                data_row17 = data_set17.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row17("taa02"))
            Next

            ' Builds the group list from drarador027 in taa65 order, with an empty first entry so
            ' that no group is selected.
            ComboBox1.Items.Clear()
            strSQL17 = "select * from drarador027 order by taa65"
            data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
            data_set17 = New DataSet
            data_adapter17.Fill(data_set17)
            kk17 = data_set17.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk17
                data_row17 = data_set17.Tables(0).Rows(i)

                ' Only a group equal to the row just before it is skipped. If taa65 order does not
                ' keep each group's rows together, the group is listed again; for example, rows
                ' with groups A, A, B, A give A, B, A.
                If i = 0 Then
                    r1_n1 = data_row17("taa06")
                    ComboBox1.Items.Add("")
                    ComboBox1.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row17("taa06")
                    If r1_n1 <> r1_n2 Then
                        ComboBox1.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next
            ComboBox2.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3141")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the selected suggestion (name in column 0, mobile in column 1) into the two search
    ''' boxes, then looks up taa32 for that mobile and stores it in bbss14 and Label6. Label6 later
    ''' serves as the prefix passed to arsal_sms.
    ''' </summary>
    Private Sub ListView3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView3.DoubleClick
        Try
            Dim st00, st01 As String
            For Each item As ListViewItem In Me.ListView3.SelectedItems
                st00 = item.SubItems(0).Text.Trim
                st01 = item.SubItems(1).Text.Trim
                ddff = 1
                TextBox3.Text = st00
                TextBox4.Text = st01
                ddff = 0
                ' Looks up by exact taa08 equal to the shown text. Column 1 was filled with
                ' Val(taa08), so a stored value that has leading zeros will not match and Label6
                ' keeps its old value.
                strSQL14 = "select * from drarador027 where taa08 = @taa08 "
                data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                data_adapter14.SelectCommand.Parameters.AddWithValue("@taa08", st01)
                data_set14 = New DataSet
                data_adapter14.Fill(data_set14)

                kk14 = data_set14.Tables(0).Rows.Count - 1
                ' When several rows share the mobile, the last returned row supplies the prefix.
                If kk14 >= 0 Then
                    data_row14 = data_set14.Tables(0).Rows(kk14)
                    bbss14 = Val(data_row14("taa32"))
                    Label6.Text = Val(data_row14("taa32"))

                End If

            Next
            ListView3.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3143")

        End Try
    End Sub

    ''' <summary>
    ''' Sends one message to t1 using prefix t2, then records the cost and the message. The message
    ''' text is always read from TextBox2, not passed in, so group sends reuse the same text.
    ''' </summary>
    Public Sub arsal_sms(ByVal t1 As String, ByVal t2 As String)
        Try
            Dim brwse As New WebBrowser
            Release_when_done(brwse)
            ' The date string, hour and minute come from DateTimePicker7. For_time turns the hour
            ' and minute into Tdatet, which is stored with the log row.
            strtd = Format(DateTimePicker7.Value, "yyyy/MM/dd")
            m400 = DateTimePicker7.Value.Minute
            h400 = DateTimePicker7.Value.Hour
            For_time(h400, m400)
            time_d = Tdatet

            ' Val removes leading zeros and non-numeric tails, and any prefix other than "0" is
            ' put in front. For example, t1 "0123" with t2 "44" gives "44123", and with t2 "0"
            ' gives "123".
            If t2 = "0" Then
                mob = Val(t1)
            Else
                mob = t2 & Val(t1)
            End If

            ' The provider receives the message as UTF-16 hex, four digits per character (see
            ' Conv_Uni_hex), so Arabic text survives inside the query string.
            msg1 = Conv_Uni_hex(TextBox2.Text.Trim)
            ' Starting the navigation sends the request. The code moves straight on to logging
            ' without reading any response.
            urlll = "http://brazilboxtech.com/api/send.aspx?username=YOUR_USERNAME&password=YOUR_PASSWORD&language=3&sender=" & send_name & "&mobile=" & mob & "&message=" & msg1 & ""
            brwse.Navigate(urlll)
            ' Billed parts are computed as the message length divided by 70 and rounded up with
            ' Math.Ceiling, so every started block of 70 characters counts as one part.
            txt_sms_l1 = TextBox2.Text.Trim.Length
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = Math.Ceiling(txt_sms_l1)

            ' Charge row in acc_num: the fourth column is 0 and the fifth is the number of billed
            ' parts.
            insert_record1_1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
            ' Reads the message log ordered by taa02 so that row 0 is the lowest taa02, which is
            ' the row removed when the log is full.
            strSQL2 = "select * from " & acc_num1 & " order by taa02"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSED)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is the row count minus 1, so trimming starts at 1001 rows. Only one row is
            ' removed per send, so a log that is already larger shrinks by one before each insert
            ' adds one back.
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                serr = data_row2("serial")
                delet_record1_1(acc_num1, "serial", serr)
            End If
            ' Log row in acc_num1: date, the raw number t1 without the prefix, the message, the
            ' time, the Hijri date, the user and the part count, with the remaining columns empty.
            insert_record1_1(acc_num1, "1", miladi_date, t1, TextBox2.Text.Trim, time_d, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3095")
        End Try
    End Sub

    ''' <summary>
    ''' Live search by name: after three or more characters it fills ListView3 with name/mobile
    ''' pairs whose taa03 contains the text, and shows the list under the box.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Try
            If ddff = 1 Then
                Exit Sub
            End If
            Dim tt1 As String = TextBox3.Text.Trim

            ListView3.Items.Clear()
            ' The string "2" is converted to a number, so texts of one or two characters hide the
            ' list and skip the query.
            If tt1.Length <= "2" Then
                ListView3.Visible = False
                Exit Sub
            End If

            strSQL4 = "select * from drarador027 where taa03 like @tt1 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' Wildcards are added around the parameter value, so the match can be anywhere in the
            ' name, and LIKE characters typed by the user stay active.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@tt1", "%" & tt1 & "%")
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    item = ListView3.Items.Add(data_row4("taa03"))
                    item.SubItems.Add(Val(data_row4("taa08")))
                Next
                ' Lines up the list's right edge with the textbox's right edge. For example, a box
                ' at x=300 that is 100 wide, with a list 250 wide, gives sz=150 and places the
                ' list at x=150.
                Dim x As Integer = TextBox3.Location.X
                Dim y As Integer = TextBox3.Location.Y
                Dim h As Integer = TextBox3.Size.Height
                Dim w As Integer = TextBox3.Width
                Dim sz As Integer = ListView3.Width - w
                x = x - sz
                ListView3.Location = New Point(x, y + h + 4)
                ListView3.Visible = True
                ListView3.BringToFront()
            Else
                ListView3.Visible = False
            End If
            Try
                ' Alternates row backgrounds starting with White, so rows 0, 2, 4 are white and
                ' rows 1, 3 are Lavender. Errors here are ignored so that coloring cannot stop the
                ' search.
                Dim prom As Integer = 2
                For k As Integer = 0 To ListView3.Items.Count - 1
                    If prom = 1 Then
                        ListView3.Items(k).BackColor = Color.Lavender
                        prom = 2
                    ElseIf prom = 2 Then
                        ListView3.Items(k).BackColor = Color.White
                        prom = 1
                    End If
                Next k
                prom = 1
            Catch ex As Exception

            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3142")
        End Try
    End Sub

    ''' <summary>
    ''' Esc clears the name box and hides the suggestions. Clearing also runs TextChanged, which
    ''' hides the list again.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(27) Then
            TextBox3.Text = ""
            ListView3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same search as TextBox3_TextChanged, but matching the mobile column taa08.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try
            If ddff = 1 Then
                Exit Sub
            End If

            Dim tt1 As String = TextBox4.Text.Trim

            ListView3.Items.Clear()
            If tt1.Length <= "2" Then
                ListView3.Visible = False
                Exit Sub
            End If

            strSQL4 = "select * from drarador027 where taa08 like @tt1 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@tt1", "%" & tt1 & "%")
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    item = ListView3.Items.Add(data_row4("taa03"))
                    item.SubItems.Add(Val(data_row4("taa08")))
                Next
                ' Under the mobile box the list is left-aligned with the textbox instead of
                ' right-aligned.
                Dim x As Integer = TextBox4.Location.X
                Dim y As Integer = TextBox4.Location.Y
                Dim h As Integer = TextBox4.Size.Height
                ListView3.Location = New Point(x, y + h + 4)
                ListView3.Visible = True
                ListView3.BringToFront()
            Else
                ListView3.Visible = False
            End If
            Try
                Dim prom As Integer = 2
                For k As Integer = 0 To ListView3.Items.Count - 1
                    If prom = 1 Then
                        ListView3.Items(k).BackColor = Color.Lavender
                        prom = 2
                    ElseIf prom = 2 Then
                        ListView3.Items(k).BackColor = Color.White
                        prom = 1
                    End If
                Next k
                prom = 1
            Catch ex As Exception

            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3143")
        End Try
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(27) Then
            TextBox4.Text = ""
            ListView3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the character count in Label5 and the number of 70-character parts in Label8. For
    ''' example, 150 characters becomes 80 and then 10 after two subtractions, giving 3; 140 becomes
    ''' 70 and then 0, giving 2; 71 gives 2.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Label5.Text = TextBox2.Text.Length
        mtg = Val(Label5.Text)
        mtg1 = 0
        Dim kk As Integer = 0
' The first pass (kk = 0) counts a text of 70 or fewer characters, including empty text, as one
' part. Later passes keep subtracting 70, adding one part each time, until the remainder is zero
' or below 70.
SS8:
        If mtg <= 70 And kk = 0 Then
            mtg1 = mtg1 + 1
            GoTo SS1
        Else
            mtg = mtg - 70
            mtg1 = mtg1 + 1
        End If
        ' A remainder of exactly zero adds no extra part, while a partial remainder adds one.
        If mtg = 0 Then GoTo SS1
        If mtg < 70 Then
            mtg1 = mtg1 + 1
            GoTo SS1
        End If

        ' kk only caps the number of passes.
        kk += 1
        If kk <= 10000000 Then GoTo SS8
SS1:
        Label8.Text = mtg1
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Close()
    End Sub

    ''' <summary>
    ''' Deletes rows of table_name where column t1 equals t2 on a new CSED connection. Only the
    ''' value is a parameter; the table and column names are joined into the SQL text, so callers
    ''' must pass real names.
    ''' </summary>
    Sub delet_record1_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim ockk As String
        oCmd = New SqlCommand
        oCmd.Connection = New Data.SqlClient.SqlConnection(CSED)

        ockk = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim xcc5 As New SqlClient.SqlCommand(ockk, oCmd.Connection)
        xcc5.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            xcc5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4639")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row into table_name on a new CSED connection. The twenty values are matched by
    ''' position to the table's columns, so the table must accept exactly twenty values in that
    ''' order.
    ''' </summary>
    Sub insert_record1_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                       ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New Data.SqlClient.SqlConnection(CSED)
        Dim opcmd1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            opcmd1.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
            For k As Integer = 0 To vals.Length - 1
                ' Parameters are named @t1 to @t20 to match the placeholders, and a Nothing
                ' argument is stored as an empty string.
                opcmd1.Parameters.AddWithValue("@t" & (k + 1), If(vals(k), ""))
            Next
            opcmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A0027")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Concatenates the UTF-16 code of each character as four hex digits. For example, "A" (code
    ''' 65, hex 41) becomes "0041". Empty input leaves the result as Nothing.
    ''' </summary>
    Public Function Conv_Uni_hex(ByVal inx As String) As String
        Dim i As Integer
        For i = 0 To inx.Length - 1
            Conv_Uni_hex = Conv_Uni_hex + Xformat(Hex(AscW(inx(i))))
        Next i
    End Function

    ''' <summary>
    ''' Left-pads a hex string of one to three digits with zeros to four digits; longer input is
    ''' returned unchanged.
    ''' </summary>
    Public Function Xformat(ByVal xin As String)
        Xformat = xin
        Select Case Len(xin)
            Case 3
                Xformat = "0" & xin
            Case 2
                Xformat = "00" & xin
            Case 1
                Xformat = "000" & xin
        End Select
    End Function

    ''' <summary>
    ''' The checked-list mode opens the panel that holds ListView1 and its fill buttons.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        GroupBox16.Visible = True
        GroupBox16.BringToFront()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox16.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces ListView1 with all customers. The columns are name, taa15, taa16, mobile and
    ''' numeric prefix, and ButtonX2_Click reads columns 3 and 4 when sending in checked-list mode.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ListView1.Items.Clear()
        strSQL2 = "select * from drarador027 order by taa65"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1

        For i As Integer = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            item = ListView1.Items.Add(data_row2("taa03"))
            item.SubItems.Add(data_row2("taa15"))
            item.SubItems.Add(data_row2("taa16"))
            item.SubItems.Add(data_row2("taa08"))
            item.SubItems.Add(Val(data_row2("taa32")))
        Next
    End Sub

    ''' <summary>
    ''' Opens the group picker and lists each distinct taa06 once.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
        ListView2.Items.Clear()
        strSQL5 = "select distinct taa06 from drarador027 order by taa06"
        data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
        data_set5 = New DataSet
        data_adapter5.Fill(data_set5)

        kk5 = data_set5.Tables(0).Rows.Count - 1
        For i As Integer = 0 To kk5
            data_row5 = data_set5.Tables(0).Rows(i)
            item = ListView2.Items.Add(data_row5("taa06"))
        Next
    End Sub

    ''' <summary>
    ''' Adds the customers of every checked group to ListView1 with the same five columns. ListView1
    ''' is not cleared first, so running it twice or after Button1 repeats rows.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        For i As Integer = 0 To ListView2.Items.Count - 1
            If ListView2.Items(i).Checked = True Then
                n_tzk1 = ListView2.Items(i).SubItems(0).Text.Trim
                strSQL6 = "select * from drarador027 where taa06 = @taa06 "
                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@taa06", n_tzk1)
                data_set6 = New DataSet
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count - 1
                For j As Integer = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(j)
                    item = ListView1.Items.Add(data_row6("taa03"))
                    item.SubItems.Add(data_row6("taa15"))
                    item.SubItems.Add(data_row6("taa16"))
                    item.SubItems.Add(data_row6("taa08"))
                    item.SubItems.Add(Val(data_row6("taa32")))
                Next
            End If
        Next
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Enter in the suggestion list picks the selection, as a double-click does. Esc clears both
    ''' search boxes and hides the list.
    ''' </summary>
    Private Sub ListView3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView3.KeyPress
        If e.KeyChar = Chr(13) Then
            ListView3_DoubleClick(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            TextBox3.Text = ""
            TextBox4.Text = ""
            ListView3.Items.Clear()
            ListView3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The renderer is set before the reset so the toolbar is drawn with mnuColoring, and the reset
    ''' loads the combo boxes for first use.
    ''' </summary>
    Private Sub Form139_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripButton1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Manual-number mode: only in this mode can the prefix (TextBox5) and the number (TextBox1) be
    ''' edited. Leaving the mode clears the number and locks both boxes.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            TextBox3.Text = ""
            TextBox4.Text = ""
            ComboBox1.Text = ""
            ListView1.Items.Clear()
            TextBox1.Enabled = True
            TextBox5.Enabled = True
        Else
            TextBox1.Text = ""
            TextBox1.Enabled = False
            TextBox5.Enabled = False
        End If
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TextBox1.Text = ""

        ComboBox1.Text = ""
        ListView1.Items.Clear()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TextBox3.Text = ""
        TextBox4.Text = ""

        TextBox1.Text = ""
        ListView1.Items.Clear()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TextBox3.Text = ""
        TextBox4.Text = ""

        TextBox1.Text = ""
        ComboBox1.Text = ""
        ListView1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Closes the checked-list panel and drops its rows.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        GroupBox16.Visible = False
        ListView1.Items.Clear()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim opnn As New Form21
        opnn.Show()
    End Sub

    ''' <summary>
    ''' Picking a template overwrites the message text, which updates the counters through
    ''' TextBox2_TextChanged.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        TextBox2.Text = ComboBox2.Text.Trim
    End Sub

    ''' <summary>
    ''' Sends the message to the recipients of the checked mode. An early Exit Sub still runs
    ''' Finally, so the form is reset and the cursor restored on every path.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The send continues only when send_name is non-empty after Chk_sms_acc. That name is
            ' also the sender field in the request URL.
            Chk_sms_acc()
            If send_name = "" Then Exit Sub

            If RadioButton3.Checked = True Then
                If TextBox1.Text.Trim = "" Then
                    MsgBox("الرجاء ادخال رقم الجوال", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                Chk_sms_change()

                If bllance_sms = 1 Then
                    ' The prefix and the number are joined after Val has removed their leading
                    ' zeros, and "0" is passed as the prefix so arsal_sms uses the result as is.
                    ' For example, prefix "44" with number "0123" gives "44123".
                    Dim d1 As String = Val(TextBox5.Text.Trim) & Val(TextBox1.Text.Trim)
                    arsal_sms(d1, "0")
                Else
                    Exit Sub
                End If

            ElseIf RadioButton5.Checked = True Then

                If TextBox3.Text.Trim = "" Or TextBox4.Text.Trim = "" Then
                    MsgBox("الرجاء ادخال اسم العميل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                Chk_sms_change()
                If bllance_sms = 1 Then
                    ' Label6 holds the taa32 set by the last suggestion pick. Val of an empty
                    ' label is 0, which becomes "0" and means no prefix.
                    arsal_sms(Val(TextBox4.Text.Trim), Val(Label6.Text.Trim))
                Else
                    Exit Sub
                End If

            ElseIf RadioButton4.Checked = True Then
                If ComboBox1.Text = "" Then
                    MsgBox("الرجاء تحديد اسم المجموعة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                ' Group mode sends to every row whose taa06 equals the chosen group text.
                strSQL5 = "select * from drarador027 where taa06 = @taa06 "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@taa06", ComboBox1.Text.Trim)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)

                kk5 = data_set5.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(i)
                    ' The balance is checked again before each recipient. The first check that
                    ' does not give 1 stops the loop, leaves messages already sent in place, and
                    ' skips the success message.
                    Chk_sms_change()

                    If bllance_sms = 1 Then
                        arsal_sms(data_row5("taa08"), Val(data_row5("taa32")))
                    Else
                        Exit Sub
                    End If

                Next

            ElseIf RadioButton1.Checked = True Then
                strSQL5 = "select * from drarador027 order by taa65"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)

                kk5 = data_set5.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(i)
                    Chk_sms_change()
                    If bllance_sms = 1 Then
                        arsal_sms(data_row5("taa08"), Val(data_row5("taa32")))
                    Else
                        Exit Sub
                    End If

                Next

            ElseIf RadioButton2.Checked = True Then
                ' Checked-list mode takes the mobile from column 3 and the prefix from column 4 of
                ' each checked ListView1 row.
                For i As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(i).Checked = True Then
                        n_tzk11 = ListView1.Items(i).SubItems(3).Text.Trim
                        Chk_sms_change()
                        If bllance_sms = 1 Then
                            arsal_sms(n_tzk11, ListView1.Items(i).SubItems(4).Text.Trim)
                        Else
                            Exit Sub
                        End If

                    End If
                Next
            End If
            ' Reached only when no check stopped the run and nothing threw. Errors inside
            ' arsal_sms are shown there and do not reach this point.
            MsgBox("تم الارسال بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3142")
        Finally
            ' Resetting afterwards selects single-customer mode and reloads the combo boxes,
            ' whether the send succeeded or not.
            ToolStripButton1_Click(sender, e)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
