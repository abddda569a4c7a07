' Lists lease contracts that are due either for their second payment or for renewal, sends SMS
' reminders for them through an HTTP gateway loaded in a WebBrowser control, and prepares report
' tables for printing. On load, two queries on drarador012 fill ListView1. When bas243 is "1",
' each row whose sent flag is still 0 is sent at once, and arsal_sms then logs the message, trims
' the log table and marks the contract's flag. ToolStripButton4 sends again for checked rows, and
' ToolStripButton2 copies every list row into caltevik for Report94. ToolStripButton1 copies the
' selected row, a template row and an image into caltevik and hamzaphp. Every handler reads list
' cells by the index order set in Form108_Load.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class Form108
    ''' <summary>
    ''' Supplies the colour table for the toolbar renderer that Form108_Load builds.
    ''' </summary>
    Dim mnuColoring As MenuColoring = New MenuColoring
   
    ''' <summary>
    ''' Holds the item most recently added in Form108_Load; each Add replaces it, so it only ever
    ''' refers to the row being filled.
    ''' </summary>
    Dim Item As New ListViewItem
    Private strsql3 As String
    Private data_adapter2 As SqlDataAdapter
    Private data_set2 As New DataSet
    Private data_row2 As DataRow
    ''' <summary>
    ''' The kk fields hold a row count minus one, so an empty result gives -1 and the For loops that
    ''' run up to them do nothing.
    ''' </summary>
    Private kk2 As Integer
    Private strSQL2 As String
    Private data_adapter4 As SqlDataAdapter
    Private data_set4 As New DataSet
    Private data_row4 As DataRow
    Private kk4 As Integer
    Private kk1 As Integer
    Private strSQL4 As String
    Private mat_name As String
    ''' <summary>
    ''' f_name1 to f_name10 carry cells 1 to 10 of a list row into the caltevik inserts; both print
    ''' buttons overwrite them and nothing clears them between calls.
    ''' </summary>
    Private f_name1 As String
    Private f_name2 As String
    Private f_name3 As String
    Private f_name4 As String
    Private f_name5 As String
    Private f_name6 As String
    Private f_name7 As String
    Private f_name8 As String
    Private f_name9 As String
    Private f_name10 As String
    Private f_name11 As String
    Private f_name12 As String
    ''' <summary>
    ''' msg1 is msms written as four hex digits per character, which is the form placed in the
    ''' gateway URL.
    ''' </summary>
    Private msg1 As String
    Private dtt1 As String
    Private msms As String
    Private urlll As String
    Private m400 As String
    Private h400 As String
    Private depA As Decimal
    Private CreA As Decimal
    Private balance As Decimal
    Private grtt As Integer = 0
    Private bdy1 As String
    Private reslt1 As String
    Private reslt2 As String
    ''' <summary>
    ''' rsend and rsend1 hold the sent flag of the row being listed; arsal_sms sets them to 1 after
    ''' a send, so the status cell added afterwards in Form108_Load already shows that row as sent.
    ''' </summary>
    Private rsend As String
    Private rsend1 As String
    Private mob As String
    Private strtd As String
    Private time_d As String
    Private ftt As String
    Private serr As Integer


    ''' <summary>
    ''' Runs every time the form regains focus, so a date picked earlier is replaced by the current
    ''' moment, for example on returning from a report window.
    ''' </summary>
    Private Sub Form108_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        DateTimePicker1.Value = Now
    End Sub

    ''' <summary>
    ''' Builds the list in two passes over drarador012, with one running number k4 across both, and
    ''' may send reminders while doing so; the cursor is restored in Finally even if a query or a
    ''' send throws.
    ''' </summary>
    Private Sub Form108_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor = Cursors.WaitCursor
            Dim k4 As Integer = 0
            DateTimePicker1.Value = Now
            strtd = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' h400 and m400 are strings holding the numeric minute and hour; For_time turns them
            ' into the text read back from Tdatet.
            m400 = DateTimePicker1.Value.Minute
            h400 = DateTimePicker1.Value.Hour
            For_time(h400, m400)
            ' time_d is the time written into every log row by arsal_sms. The send button sets it
            ' again before its own sends.
            time_d = Tdatet
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ListView1.Items.Clear()

            ' Second-payment rows are those where taa35 is '0', taa21 is above '0' and taa70 is
            ' not later than date3, listed by taa34. date3 & "" passes an empty string when date3
            ' is Nothing.
            strsql3 = "select * from drarador012 where taa35 = '0' and taa21 > '0' and taa70 <= @date3 order by taa34"
            data_adapter3 = New SqlClient.SqlDataAdapter(strsql3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@date3", date3 & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                ' The account check runs once per pass, on the first row only, while the balance
                ' check runs before every single send.
                If bas243 = "1" And i = 0 Then
                    Chk_sms_acc()
                End If
                ' Val turns the flag into a number, and the String assignment makes it "0" or "1";
                ' non-numeric text becomes "0", and any other number leaves the status cell out of
                ' the item.
                rsend = Val(data_row3("taa71"))
                If bas243 = "1" And rsend = "0" Then
                    Chk_sms_change()
                    If bllance_sms = 1 Then
                        ' The arguments map to mobile number taa06, due date taa34, amount taa51,
                        ' message kind 1 and contract number taa01.
                        arsal_sms(data_row3("taa06"), data_row3("taa34"), data_row3("taa51"), 1, Val(data_row3("taa01")))
                    End If
                End If
                k4 += 1
                ' The cell order is fixed here: 1 kind label, 2 contract, 3 taa03, 4 mobile taa06,
                ' 5 taa30, 6 taa16, 7 taa17, 8 amount taa51, 9 taa34, 10 taa15, 11 status.
                ' ToolStripButton1, ToolStripButton2 and ToolStripButton4 read cells by these
                ' indexes.
                Item = ListView1.Items.Add(k4)
                ' The label means "second payment"; the print and send buttons compare against
                ' this exact text.
                Item.SubItems.Add("دفعة ثانية")
                Item.SubItems.Add(Val(data_row3("taa01")))
                Item.SubItems.Add(data_row3("taa03"))
                Item.SubItems.Add(data_row3("taa06"))
                Item.SubItems.Add(data_row3("taa30"))
                Item.SubItems.Add(data_row3("taa16"))
                Item.SubItems.Add(data_row3("taa17"))
                Item.SubItems.Add(data_row3("taa51"))
                Item.SubItems.Add(data_row3("taa34"))
                Item.SubItems.Add(data_row3("taa15"))
                ' rsend is checked after arsal_sms may have set it, so a row sent during this pass
                ' is shown as sent.
                If rsend = "1" Then
                    Item.SubItems.Add("ارسلت")
                ElseIf rsend = "0" Then
                    Item.SubItems.Add("")
                End If

            Next

            ' Renewal rows are those where taa36 is '0' and taa33 is not later than date3, ordered
            ' by taa33. The flag read is taa72, and the message uses taa15 as its date and carries
            ' no amount.
            strsql3 = "select * from drarador012 where taa36 = '0' and taa33 <= @date3 order by taa33"
            data_adapter3 = New SqlClient.SqlDataAdapter(strsql3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@date3", date3 & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                If bas243 = "1" And i = 0 Then
                    Chk_sms_acc()
                End If
                rsend1 = Val(data_row3("taa72"))
                If bas243 = "1" And rsend1 = "0" Then
                    Chk_sms_change()
                    If bllance_sms = 1 Then
                        arsal_sms(data_row3("taa06"), data_row3("taa15"), "", 2, Val(data_row3("taa01")))
                    End If
                End If
                k4 += 1
                Item = ListView1.Items.Add(k4)
                ' The label means "contract renewal" and is matched exactly by the buttons.
                Item.SubItems.Add("تجديد عقد")
                Item.SubItems.Add(Val(data_row3("taa01")))
                Item.SubItems.Add(data_row3("taa03"))
                Item.SubItems.Add(data_row3("taa06"))
                Item.SubItems.Add(data_row3("taa30"))
                Item.SubItems.Add(data_row3("taa16"))
                Item.SubItems.Add(data_row3("taa17"))
                Item.SubItems.Add(data_row3("taa51"))
                Item.SubItems.Add(data_row3("taa34"))
                Item.SubItems.Add(data_row3("taa15"))
                If rsend1 = "1" Then
                    Item.SubItems.Add("ارسلت")
                ElseIf rsend1 = "0" Then
                    Item.SubItems.Add("")
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2639")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' t4 selects the message: 1 gives a second-payment notice carrying date t2 and amount t3, and
    ''' 2 gives a renewal notice carrying date t2 only. Any other t4 leaves msms as it was from the
    ''' previous call. t5 is the contract number written into the text and used to set the flag.
    ''' </summary>
    Sub arsal_sms(t1 As String, t2 As String, t3 As String, t4 As String, t5 As String)
        Try
            ' Val keeps the leading digits, dropping leading zeros and anything from the first
            ' non-digit on, so "0512345678" becomes 512345678 before bas244 is put in front.
            mob = bas244 & Val(t1)
            If t4 = 1 Then
                msms = "نود اشعاركم بحلول موعد تسديد الدفعة الثانية لعقد التأجير رقم " & t5 & " بتاريخ " & t2 & " المبلغ " & t3
            ElseIf t4 = 2 Then
                msms = "نود اشعاركم بحلول موعد تجديد عقد التأجير رقم " & t5 & " بتاريخ " & t2
            End If
            ' Each UTF-16 code unit becomes four hex digits, so a 50-character message becomes 200
            ' characters in the URL.
            msg1 = Conv_Uni_hex(msms)
            urlll = "http://brazilboxtech.com/api/send.aspx?username=YOUR_USERNAME&password=YOUR_PASSWORD&language=3&sender=" & send_name & "&mobile=" & mob & "&message=" & msg1 & ""
            ' The part count is the length divided by 70, rounded up by Math.Ceiling; if
            ' txt_sms_l1 keeps fractions, 150 characters give 2.14 and then 3.
            txt_sms_l1 = msms.Length
            txt_sms_l1 = txt_sms_l1 / 70
            txt_sms_l = Math.Ceiling(txt_sms_l1)
            ' The page is waited for, at most 30 seconds, but the log rows and flags below are
            ' written without reading the gateway's reply. Only Timer1_Tick looks at the returned text.
            WebBrowser1.Navigate(urlll)
            ' DoEvents keeps the form responsive while the page loads, but it also lets other
            ' events, such as timer ticks and clicks, run inside this call.
            Dim wait_end As Date = Now.AddSeconds(30)
            Do While (WebBrowser1.IsBusy OrElse WebBrowser1.ReadyState <> WebBrowserReadyState.Complete) AndAlso Now < wait_end
                Application.DoEvents()
            Loop

            ' This row in acc_num records the number of parts sent, together with both date forms
            ' and the user.
            insert_record1(acc_num, "1", "ارسال", 0, txt_sms_l, miladi_date, "Send", Hijri_date, user_name, "", "", "", "", "", "", "", "", "", "", "", "")
            ' Rows of acc_num1 are read in taa02 order, so row 0 is the one removed when the table
            ' is full.
            strSQL2 = "select * from " & acc_num1 & " order by taa02"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSED)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is the count minus one. At 1001 rows kk2 is 1000, so one row is deleted by its
            ' serial and the insert below brings the count back to 1001, which holds the table at
            ' that size.
            If kk2 >= 1000 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                serr = data_row2("serial")
                delet_record1(acc_num1, "serial", serr)
            End If
            ' The per-message log row stores the number t1 as given, the text, time_d and the part
            ' count.
            insert_record1(acc_num1, "1", miladi_date, t1, msms, time_d, Hijri_date, "", user_name, txt_sms_l, "", "", "", "", "", "", "", "", "", "", "")
            ' Setting the database flag stops Form108_Load from sending to this contract again,
            ' and setting rsend or rsend1 updates the status cell the caller is about to add.
            If t4 = 1 Then
                update_sent("taa71", t5)
                rsend = 1
            ElseIf t4 = 2 Then
                update_sent("taa72", t5)
                rsend1 = 1
            End If

            ' Asks the Internet Options library to clear browsing history, which the WebBrowser
            ' control shares, so the visited gateway URL is removed from it.
            Process.Start("rundll32.exe", "InetCpl.cpl,ClearMyTracksByProcess 1")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3095")
        End Try
    End Sub
    ''' <summary>
    ''' Marks one contract as sent by writing "1" to the column named by col. col goes into the SQL
    ''' text, so it must be a column name such as taa71 or taa72. A Nothing contract is matched as
    ''' taa01 = ''.
    ''' </summary>
    Private Sub update_sent(ByVal col As String, ByVal contract As String)
        Dim con As New SqlConnection(CSUD)
        Try
            Dim cmd As New SqlCommand("update drarador012 set " & col & " = @t2 where taa01 = @taa01", con)
            cmd.Parameters.AddWithValue("@t2", "1")
            cmd.Parameters.AddWithValue("@taa01", If(contract, ""))
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3092")
        Finally
            ' Close runs in Finally, so the connection is released even when Open or the update
            ' fails; errors end in a message box and never reach the caller.
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes t2 to column t1 of every row in table_name, since the statement has no WHERE clause.
    ''' oCmd only carries the connection, and the statement itself runs on cmd.
    ''' </summary>
    Public Sub update_upr(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Try
            Dim sSql = "update " & table_name & " set " & t1 & " = @t2"
            Dim cmd As SqlCommand = New SqlCommand(sSql, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3092")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name in the CSED database whose column t1 equals t2; arsal_sms
    ''' uses it to drop the oldest log row by its serial.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSED)
        Dim sSql = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd As SqlCommand = New SqlCommand(sSql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4976")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts t1 to t20, in order, as the values of a new row in table_name on CSED, so the table
    ''' must take exactly that many values by position. Nothing becomes an empty string, and numbers
    ''' passed in, such as 0, arrive as strings through the String parameters.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSED)
        Dim sSql As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            sSql.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
            For p As Integer = 0 To vals.Length - 1
                sSql.Parameters.AddWithValue("@t" & (p + 1), If(vals(p), ""))
            Next
            sSql.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DraradorSMS - A0027")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

   
    ''' <summary>
    ''' Builds the hex text the gateway receives by passing each character's AscW code through Hex
    ''' and Xformat. For "A", AscW gives 65, Hex gives "41" and Xformat makes "0041". An empty input
    ''' leaves iConv as Nothing, which is returned as is.
    ''' </summary>
    Function Conv_Uni_hex(ByVal inx As String) As String
        Dim iConv As String, iCnt As Integer
        For iCnt = 0 To inx.Length - 1
            iConv = iConv + Xformat(Hex(AscW(inx(iCnt))))
        Next
        Return iConv
    End Function

    ''' <summary>
    ''' Pads a hex string to four digits with leading zeros. A length of 4 or more is returned
    ''' unchanged, and an empty string also passes through, since length 0 has no case.
    ''' </summary>
    Function Xformat(ByVal xin As String)
        Dim xxx As Object = xin
        Select Case Len(xin)
            Case 3
                xxx = "0" & xin
            Case 2
                xxx = "00" & xin
            Case 1
                xxx = "000" & xin
        End Select
        Return xxx
    End Function

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes rows of table_name in CSUD where t1 equals t2. The connection opens before Try, so a
    ''' failure to connect reaches the caller instead of the message box.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sSql = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As SqlCommand = New SqlCommand(sSql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties table_name entirely in CSUD. As in delet_caltevik, a failure to open escapes to the
    ''' caller, which for r_print_photo is its own Catch.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sSql = "delete from " & table_name
        Dim cmd As SqlCommand = New SqlCommand(sSql, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills caltevik with one row per list item for Report94. Each row carries tarkhname in the
    ''' 40th value, the same value passed with hamza40 to delet_caltevik_n first.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim ksn As Integer = ListView1.Items.Count - 1
            ' Rows tagged with this tarkhname in hamza40 are cleared first, so the report shows
            ' only the rows from this run.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim y As Integer
            Dim gh As String
            ' gh is a fixed Arabic caption when bas63 is empty or 0, and empty otherwise; it fills
            ' the 51st value of each row.
            If bas63 = "" Then
                gh = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                gh = "برنامج ليبرا للمحاسبة"
            Else
                gh = ""
            End If
            mat_name = "جدول تذكير تجديد عقود الآجار"
            ' The layout row for this report and user comes from hamzatt; mat_name is the report's
            ' Arabic title.
            query3 = "select * from hamzatt where hamza1 = '" & mat_name & "' and hamza15 = @user_name"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To ListView1.Items.Count - 1
                f_name1 = ListView1.Items(i).SubItems(1).Text.Trim
                f_name2 = ListView1.Items(i).SubItems(2).Text.Trim
                f_name3 = ListView1.Items(i).SubItems(3).Text.Trim
                f_name4 = ListView1.Items(i).SubItems(4).Text.Trim
                f_name5 = ListView1.Items(i).SubItems(5).Text.Trim
                f_name6 = ListView1.Items(i).SubItems(6).Text.Trim
                f_name7 = ListView1.Items(i).SubItems(7).Text.Trim
                f_name8 = ListView1.Items(i).SubItems(8).Text.Trim
                f_name9 = ListView1.Items(i).SubItems(9).Text.Trim
                f_name10 = ListView1.Items(i).SubItems(10).Text.Trim

                ' y numbers the rows from 1 in list order and is passed after date3 and one empty
                ' value.
                y = i + 1
                ' hamza1 to hamza50 are copied only when exactly one layout row matched (kk3 = 0).
                ' No match or duplicates give blank header values, though tarkhname is still
                ' placed 40th.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik",
                    data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"),
                    data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"),
                    data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"),
                    data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname,
                    data_row3("hamza41"), data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"),
                    gh, f_name1, f_name2, f_name3, f_name4, f_name5, f_name6, f_name7, f_name8, f_name9, f_name10, date3, "", y,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", tarkhname,
                    "", "", "", "", "", "", "", "", "", "",
                    gh, f_name1, f_name2, f_name3, f_name4, f_name5, f_name6, f_name7, f_name8, f_name9, f_name10, date3, "", y,
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "")
                End If
            Next
            ' lode_rep names the report for Form76, and this handler leaves it set afterwards.
            lode_rep = "Report94.rdlc"
            Dim f1 As Form76 = New Form76
            f1.Text = "جدول تذكير تجديد عقود الآجار"
            f1.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2641")
        End Try
    End Sub
    ''' <summary>
    ''' For each selected row, the contract number in cell 2 goes into i_contract and its head row
    ''' (taa28 = 'رأس') is looked up. taa88 of the last matching row opens Form110 for "0" or
    ''' Form144 for "1", and any other value opens nothing.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        For Each LV As ListViewItem In ListView1.SelectedItems
            i_contract = LV.SubItems(2).Text.Trim
            strSQL2 = "select * from drarador012 where taa01 = @taa01 and taa28 = 'رأس' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", i_contract & "")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                If data_row2("taa88") = "0" Then
                    Dim f1 As Form110 = New Form110
                    f1.Show()
                ElseIf data_row2("taa88") = "1" Then
                    Dim f1 As Form144 = New Form144
                    f1.Show()
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Prints a notice for one listed contract. caltevik gets one row built from the drarador013
    ''' template row, the list cells and the contract's head row, and hamzaphp gets the image.
    ''' Form76 then shows Report146 for a second payment, or Report149 otherwise.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim strka As String
            Dim aaaas, aaaa As String
            ' With several rows selected, the fields end up holding the last one; with none
            ' selected, they keep the values left by the previous use of this button or
            ' ToolStripButton2.
            For Each LV As ListViewItem In ListView1.SelectedItems
                f_name1 = LV.SubItems(1).Text.Trim
                f_name2 = LV.SubItems(2).Text.Trim
                strka = LV.SubItems(2).Text.Trim
                f_name3 = LV.SubItems(3).Text.Trim
                f_name4 = LV.SubItems(4).Text.Trim
                f_name5 = LV.SubItems(5).Text.Trim
                f_name6 = LV.SubItems(6).Text.Trim
                f_name7 = LV.SubItems(7).Text.Trim
                f_name8 = LV.SubItems(8).Text.Trim
                f_name9 = LV.SubItems(9).Text.Trim
                f_name10 = LV.SubItems(10).Text.Trim
            Next

            ' Branching is on the label text in cell 1; a label matching neither case inserts no
            ' row but still reaches the Report149 assignment.
            If f_name1 = "دفعة ثانية" Then

                aaaas = "رأس"
                ' The head row supplies taa10 and taa07, which are passed as the last two filled
                ' values, after bas42.
                strSQL2 = "select * from drarador012 where taa01 = @taa01 and taa28 = '" & aaaas & "'"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", If(strka, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exiting here opens no report, though caltevik was already cleared at the top.
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                Else
                    Exit Sub
                End If
                aaaa = "رأس"

                ' The template is the drarador013 row with taa09 = 'رأس'. Its taa01 to taa45 are
                ' used only when exactly one such row exists, with taa40 replaced by tarkhname.
                query3 = "select * from drarador013 where taa09 = '" & aaaa & "'"
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik",
                    data_row3("taa01"), data_row3("taa02"), data_row3("taa03"), data_row3("taa04"), data_row3("taa05"), data_row3("taa06"), data_row3("taa07"), data_row3("taa08"), data_row3("taa09"), data_row3("taa10"),
                    data_row3("taa11"), data_row3("taa12"), data_row3("taa13"), data_row3("taa14"), data_row3("taa15"), data_row3("taa16"), data_row3("taa17"), data_row3("taa18"), data_row3("taa19"), data_row3("taa20"),
                    data_row3("taa21"), data_row3("taa22"), data_row3("taa23"), data_row3("taa24"), data_row3("taa25"), data_row3("taa26"), data_row3("taa27"), data_row3("taa28"), data_row3("taa29"), data_row3("taa30"),
                    data_row3("taa31"), data_row3("taa32"), data_row3("taa33"), data_row3("taa34"), data_row3("taa35"), data_row3("taa36"), data_row3("taa37"), data_row3("taa38"), data_row3("taa39"), tarkhname,
                    data_row3("taa41"), data_row3("taa42"), data_row3("taa43"), data_row3("taa44"), data_row3("taa45"),
                    f_name1, f_name2, f_name3, f_name4, f_name5, f_name6, f_name7, f_name8, f_name9, f_name10, bas42, data_row2("taa10"), data_row2("taa07"),
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "")
                Else
                    Insert_record_caltevik("caltevik",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", tarkhname,
                    "", "", "", "", "",
                    f_name1, f_name2, f_name3, f_name4, f_name5, f_name6, f_name7, f_name8, f_name9, f_name10, bas42, data_row2("taa10"), data_row2("taa07"),
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "",
                    "", "")
                End If
                lode_rep = "Report146.rdlc"

            Else
                ' This takes the same steps as the second-payment branch; only the report name set
                ' afterwards differs.
                If f_name1 = "تجديد عقد" Then

                    aaaas = "رأس"
                    strSQL2 = "select * from drarador012 where taa01 = @taa01 and taa28 = '" & aaaas & "'"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", If(strka, ""))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                    Else
                        Exit Sub
                    End If
                    aaaa = "رأس"

                    query3 = "select * from drarador013 where taa09 = '" & aaaa & "'"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        Insert_record_caltevik("caltevik",
                        data_row3("taa01"), data_row3("taa02"), data_row3("taa03"), data_row3("taa04"), data_row3("taa05"), data_row3("taa06"), data_row3("taa07"), data_row3("taa08"), data_row3("taa09"), data_row3("taa10"),
                        data_row3("taa11"), data_row3("taa12"), data_row3("taa13"), data_row3("taa14"), data_row3("taa15"), data_row3("taa16"), data_row3("taa17"), data_row3("taa18"), data_row3("taa19"), data_row3("taa20"),
                        data_row3("taa21"), data_row3("taa22"), data_row3("taa23"), data_row3("taa24"), data_row3("taa25"), data_row3("taa26"), data_row3("taa27"), data_row3("taa28"), data_row3("taa29"), data_row3("taa30"),
                        data_row3("taa31"), data_row3("taa32"), data_row3("taa33"), data_row3("taa34"), data_row3("taa35"), data_row3("taa36"), data_row3("taa37"), data_row3("taa38"), data_row3("taa39"), tarkhname,
                        data_row3("taa41"), data_row3("taa42"), data_row3("taa43"), data_row3("taa44"), data_row3("taa45"),
                        f_name1, f_name2, f_name3, f_name4, f_name5, f_name6, f_name7, f_name8, f_name9, f_name10, bas42, data_row2("taa10"), data_row2("taa07"),
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "")
                    Else
                        Insert_record_caltevik("caltevik",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", tarkhname,
                        "", "", "", "", "",
                        f_name1, f_name2, f_name3, f_name4, f_name5, f_name6, f_name7, f_name8, f_name9, f_name10, bas42, data_row2("taa10"), data_row2("taa07"),
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "",
                        "", "")
                    End If
                End If
                ' This runs for any label other than the second-payment one, not only for the
                ' renewal label.
                lode_rep = "Report149.rdlc"

            End If

11:         r_print_photo(aaaa)

            ' r_print_photo has just refilled hamzaphp with the image stored under aaaa, which
            ' both branches set to 'رأس'. Form76 is shown while lode_rep still names the chosen
            ' report, and the name is cleared only after Show returns.
            Dim f1 As Form76 = New Form76
            f1.Text = "اشعار"
            f1.Show()
            lode_rep = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2939")
        End Try
    End Sub
    ''' <summary>
    ''' Leaves hamzaphp holding exactly one image. It is the stored photo when exactly one
    ''' drarador_ph row matches, otherwise the file wph.jpg under pp1. PictureBox1 is hidden and
    ''' only carries the image between loading and saving.
    ''' </summary>
    Sub r_print_photo(r_photo As String)
        Try
            ' The table is emptied before the image is loaded, so a failure after this point
            ' leaves hamzaphp with no row.
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from drarador_ph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk4 As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim oldImg As Image = PictureBox1.Image
            If kk4 = 0 Then
                Dim img1() As Byte = data_set4.Tables(0).Rows(kk4)("photo")
                ' ms1 is left open because an Image made by FromStream keeps reading from its
                ' stream for as long as it lives.
                Dim ms1 As New MemoryStream(img1)
                PictureBox1.Image = Image.FromStream(ms1)
            Else
                ' Reading the bytes first avoids the file lock that Image.FromFile would keep on
                ' wph.jpg.
                PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            ' The old image is disposed only after PictureBox1 holds the new one, so the control
            ' never points at a disposed image.
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Dim ms As New MemoryStream()
            ' RawFormat is the format the image was decoded from, so a JPEG is saved back as JPEG
            ' bytes.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim data As Byte() = ms.ToArray()
            ms.Close()
            Dim oCon_img As SqlClient.SqlConnection = New SqlClient.SqlConnection(CSUD)
            Dim oCom As New SqlClient.SqlCommand

            Dim yy1 As String
            yy1 = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim ap1 As SqlCommand = New SqlCommand(yy1, oCon_img)
            ap1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = data
            ' The inner Finally closes the connection, while an insert error still goes on to the
            ' outer Catch.
            Try
                oCon_img.Open()
                ap1.ExecuteNonQuery()
            Finally
                oCon_img.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2938")
        End Try
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Sends reminders for checked rows only, without looking at the sent column, so checked rows
    ''' already marked as sent are sent again.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        Dim llll As Integer = 0
        Try
            Cursor = Cursors.WaitCursor
            Dim DTTm As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            m400 = DateTimePicker1.Value.Minute
            h400 = DateTimePicker1.Value.Hour
            ' time_d is refreshed from the picker's current hour and minute, so the log rows from
            ' these sends carry that time.
            For_time(h400, m400)
            Dim timT As String = Tdatet
            time_d = timT
            ' The account check runs once for the whole batch, while the balance check still runs
            ' before each message.
            Chk_sms_acc()
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Checked Then
                    llll = 1
                    ' By the cell order set in Form108_Load, f2 is the mobile number, f10 the due
                    ' date, f5 the amount and f11 the contract number.
                    Dim f1, f2, f5, f10, f11 As String
                    f1 = ListView1.Items(i).SubItems(1).Text.Trim
                    f11 = ListView1.Items(i).SubItems(2).Text.Trim
                    f2 = ListView1.Items(i).SubItems(4).Text.Trim
                    f10 = ListView1.Items(i).SubItems(9).Text.Trim
                    f5 = ListView1.Items(i).SubItems(8).Text.Trim

                    If f1 = "دفعة ثانية" Then
                        Chk_sms_change()
                        If bllance_sms = 1 Then
                            arsal_sms(f2, f10, f5, 1, f11)
                        End If
                    ElseIf f1 = "تجديد عقد" Then
                        Chk_sms_change()
                        If bllance_sms = 1 Then
                            ' The date passed is cell 10, which holds taa15.
                            arsal_sms(f2, ListView1.Items(i).SubItems(10).Text.Trim, "", 2, f11)
                        End If
                    End If

                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2639")
        Finally
            ' llll only records that a checked row was reached, so the success message appears
            ' whenever any row was checked, even if no message went out or an error ended the
            ' loop.
            If llll = 1 Then
                MsgBox("تم ارسال رسائل الجوال بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
            End If
            llll = 0
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each tick stops the timer. Empty DocumentText turns it back on so the page is checked again
    ''' on a later tick, and any non-empty text ends the polling once its first two characters are
    ''' read.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        bdy1 = WebBrowser1.DocumentText
        If bdy1 <> "" Then
            reslt1 = bdy1.Substring(0, 2)
            If reslt1 <> "OK" Then
                reslt1 = bdy1.Substring(0, 2)
                If reslt1 = "error" Then
                    Exit Sub
                End If
            End If
        Else
            Timer1.Enabled = True
        End If
    End Sub
End Class
