' Menu handlers on the main form open report and accounting windows, each gated by a per-user flag
' held in shared string fields. When a flag is "0", the handler writes a refusal message into
' Label120, shows GroupBox5 and brings it to the front instead of opening the window. Many
' handlers first pass their sender to Label68_MouseMove or Label55_MouseMove. Three buttons do
' bulk maintenance against tables bill2 and bill5: they rewrite date columns, delete rows within
' bnumber groups by bill45, and load per-barcode costs from an Excel sheet, with update_record20
' serving the date rewrite. The last handlers filter file-name typing and enable or disable four
' text boxes from a radio button.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses between two item-movement windows. With desk_b at 1, umatmovs "1" opens Form35, then
    ''' uc174 "1" opens Form233. Failing both, it falls through to the Form35 path, where umatmovs
    ''' "0" gives the refusal. With desk_b at 0, only the Form35 path runs. Any other desk_b value
    ''' opens nothing.
    ''' </summary>
    Private Sub ButtonItem0602_Click(sender As Object, e As EventArgs) Handles ButtonItem0602.Click
        Try
            If desk_b = 1 Then

                If umatmovs = "1" Then

                    Label68_MouseMove(sender, Nothing)

                    ' The window object is built before its permission check, so a refused click
                    ' still constructs it and only skips Show.
                    Dim Form35_5 As New Form35
                    If umatmovs = "0" Then
                        Label120.Text = "أنت لا تملك صلاحية فتح تقرير حركة مادة عام"
                        GroupBox5.Visible = True
                        GroupBox5.BringToFront()
                        Return
                    End If

                    Form35_5.Text = "حركة مادة عام"
                    ' currun is reset to "0" on every path that actually shows a window from this
                    ' handler.
                    currun = "0"
                    Form35_5.Show()
                    Exit Sub
                End If

                If uc174 = "1" Then
                    Label68_MouseMove(sender, Nothing)

                    Dim FORM233_5 As New Form233
                    If uc174 = "0" Then
                        Label120.Text = "أنت لا تملك صلاحية فتح تقرير حركة مادة عددي"
                        GroupBox5.Visible = True
                        GroupBox5.BringToFront()
                        Return
                    End If

                    FORM233_5.Text = "حركة مادة عددي"
                    currun = "0"
                    FORM233_5.Show()
                    Exit Sub
                End If

                ' Reached under desk_b 1 only when neither umatmovs nor uc174 is "1". The check
                ' below then refuses whenever umatmovs is "0".
                Label68_MouseMove(sender, Nothing)

                Dim Form35_5x As New Form35
                If umatmovs = "0" Then
                    Label120.Text = "أنت لا تملك صلاحية فتح تقرير حركة مادة عام"
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Return
                End If

                Form35_5x.Text = "حركة مادة عام"
                currun = "0"
                Form35_5x.Show()
                Exit Sub
            End If

            If desk_b = 0 Then

                Label68_MouseMove(sender, Nothing)


                Dim Form35_5 As New Form35
                If umatmovs = "0" Then
                    Label120.Text = "أنت لا تملك صلاحية فتح تقرير حركة مادة عام"
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Return
                End If

                Form35_5.Text = "حركة مادة عام"
                currun = "0"
                Form35_5.Show()
                Exit Sub

            End If
        Catch ex As Exception

        Finally
            ' Finally also runs after the Return and Exit Sub statements above, so desk_b is "0"
            ' after every click whichever branch ran. Exceptions in the body are swallowed by the
            ' empty Catch.
            desk_b = "0"
        End Try

    End Sub


    Private Sub ButtonItem0603_Click(sender As Object, e As EventArgs) Handles ButtonItem0603.Click
        Label68_MouseMove(sender, Nothing)

        Dim FORM79_1 As New Form79
        If uplists = "0" Then
            Label120.Text = "أنت لا تملك صلاحية تحديث قائمة اسعار البيع"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        FORM79_1.Show()
    End Sub

    Private Sub ButtonItem0604_Click(sender As Object, e As EventArgs) Handles ButtonItem0604.Click
        Label68_MouseMove(sender, Nothing)

        Dim Form36_6 As New Form36

        If umstills = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح المواد الراكدة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Form36_6.Show()
    End Sub

    Private Sub ButtonItem0605_Click(sender As Object, e As EventArgs) Handles ButtonItem0605.Click
        Label68_MouseMove(sender, Nothing)

        Dim Form99_9 As New Form99

        If umshorts = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح نقص المواد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If

        Form99_9.Text = "نقص مواد"
        ' The shortage path leaves mshorty at 1 and the excess path in ButtonItem0606 leaves it at
        ' 2. The value stays in the shared field after the window opens.
        mshorty = 1
        Form99_9.Show()
    End Sub

    Private Sub ButtonItem0606_Click(sender As Object, e As EventArgs) Handles ButtonItem0606.Click
        Label68_MouseMove(sender, Nothing)

        Dim Form40_6 As New Form100

        If umovers = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح زيادة المواد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Form40_6.Text = "زيادة مواد"
        ' Same shared field as the shortage handler, set to 2 here before Form100 is shown.
        mshorty = 2
        Form40_6.Show()
    End Sub

    Private Sub ButtonItem0607_Click(sender As Object, e As EventArgs) Handles ButtonItem0607.Click
        Label68_MouseMove(sender, Nothing)

        Dim Form46_6 As New Form46
        If ummprofs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح المواد الأكثر ربحاً"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Form46_6.Show()
    End Sub

    Private Sub ButtonItem0608_Click(sender As Object, e As EventArgs) Handles ButtonItem0608.Click
        Label68_MouseMove(sender, Nothing)

        Dim FORM41_6 As New Form41
        If ummmovs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح المواد الأكثر حركة"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        FORM41_6.Show()
    End Sub

    Private Sub ButtonItem0609_Click(sender As Object, e As EventArgs) Handles ButtonItem0609.Click
        Label68_MouseMove(sender, Nothing)

        Dim FORM38_6 As New Form38
        If ucdraws = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح كشف مسحوبات حساب"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        FORM38_6.Show()
    End Sub

    Private Sub ButtonItem0610_Click(sender As Object, e As EventArgs) Handles ButtonItem0610.Click
        Label68_MouseMove(sender, Nothing)

        Dim Form15_8 As New Form15
        If uc138 = "0" Then
            Label120.Text = " أنت لاتملك صلاحية فتح تقرير تحليل مبيعات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Form15_8.Show()
    End Sub

    Private Sub ButtonItem0611_Click(sender As Object, e As EventArgs) Handles ButtonItem0611.Click
        ' No MouseMove call here, and the permission check comes before the window is constructed.
        If uc140 = "0" Then
            Label120.Text = " أنت لاتملك صلاحية فتح تقرير تقرير يومية المبيعات التفصيلية "
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Dim FORM189_8 As New Form189
        FORM189_8.Show()
    End Sub
    Private Sub ButtonItem0612_Click(sender As Object, e As EventArgs) Handles ButtonItem0612.Click
        ' From here the handlers call Label55_MouseMove rather than Label68_MouseMove before their
        ' check.
        Label55_MouseMove(sender, Nothing)
        If ubprofs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح أرباح وخسائر الفواتير"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If

        Dim Form182_1 As New Form182
        Form182_1.Show()
    End Sub
    Private Sub ButtonItem0613_Click(sender As Object, e As EventArgs) Handles ButtonItem0613.Click
        Label55_MouseMove(sender, Nothing)
        If umprofs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح أرباح وخسائر المواد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If

        Dim Form205_1 As New Form205
        Form205_1.Show()
    End Sub

    ''' <summary>
    ''' Builds both Form16 and Form96, then sets tb_book to "2" and lets aml pick the window: 1
    ''' shows Form96, 0 shows Form16, any other value shows neither.
    ''' </summary>
    Private Sub ButtonItem0701_Click(sender As Object, e As EventArgs) Handles ButtonItem0701.Click
        Label55_MouseMove(sender, Nothing)
        Dim FORM16_1 As New Form16
        Dim fORM96_1 As New Form96

        If ucdu = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح يومية الصندوق"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        tb_book = "2"
        If aml = 1 Then
            fORM96_1.Show()
            Exit Sub
        End If

        If aml = 0 Then
            FORM16_1.Show()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same pair of windows as ButtonItem0701, but gated by utbs and with tb_book set to "1" before
    ''' the aml choice.
    ''' </summary>
    Private Sub ButtonItem0702_Click(sender As Object, e As EventArgs) Handles ButtonItem0702.Click
        Label55_MouseMove(sender, Nothing)
        Dim FORM16_1 As New Form16
        Dim fORM96_1 As New Form96
        If utbs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دفتر الاستاذ"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        tb_book = "1"

        If aml = 1 Then
            fORM96_1.Show()
            Exit Sub
        End If

        If aml = 0 Then
            FORM16_1.Show()
            Exit Sub
        End If

    End Sub

    Private Sub ButtonItem0703_Click(sender As Object, e As EventArgs) Handles ButtonItem0703.Click
        Label55_MouseMove(sender, Nothing)
        ' The variable name says Form42, but the instance is a Form33.
        Dim Form42_1 As New Form33
        If uashows = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح كشف الحساب"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If

        Form42_1.Show()

    End Sub

    Private Sub ButtonItem0704_Click(sender As Object, e As EventArgs) Handles ButtonItem0704.Click
        Label55_MouseMove(sender, Nothing)
        Dim Form116_1 As New Form116
        If udbooks = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دفتر اليومية المحاسبية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If

        Form116_1.Show()

    End Sub

    Private Sub ButtonItem0705_Click(sender As Object, e As EventArgs) Handles ButtonItem0705.Click
        Label55_MouseMove(sender, Nothing)
        If ubshows = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح اظهار ارصدة الحسابات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If

        Dim Form180_1 As New Form180
        Form180_1.Show()
    End Sub

    Private Sub ButtonItem100_Click(sender As Object, e As EventArgs) Handles ButtonItem100.Click
        Label55_MouseMove(sender, Nothing)
        If uc157 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تحليل مبيعات نقطة بيع"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Dim Form216_1 As New Form216
        Form216_1.Show()
    End Sub

    Private Sub ButtonItem102_Click(sender As Object, e As EventArgs) Handles ButtonItem102.Click
        Label55_MouseMove(sender, Nothing)
        If uc80 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فاتورة اخراج"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Dim Form217_1 As New Form217
        Form217_1.Show()
    End Sub

    ''' <summary>
    ''' This handler and the ones after it, up to Button34, open their window with no permission
    ''' flag checked.
    ''' </summary>
    Private Sub ButtonItem111_Click(sender As Object, e As EventArgs) Handles ButtonItem111.Click
        Dim Form218_1 As New Form218
        Form218_1.Show()
    End Sub

    Private Sub ButtonItem108_Click(sender As Object, e As EventArgs) Handles ButtonItem108.Click
        Dim Form219_1 As New Form117
        Form219_1.Show()
    End Sub

    Private Sub ButtonItem4_Click(sender As Object, e As EventArgs) Handles ButtonItem4.Click
        Dim Form220_1 As New Form210
        Form220_1.Show()
    End Sub

    Private Sub ButtonItem98_Click(sender As Object, e As EventArgs) Handles ButtonItem98.Click
        Dim Form208_1 As New Form208
        Form208_1.Show()
    End Sub

    Private Sub ButtonItem26_Click(sender As Object, e As EventArgs) Handles ButtonItem26.Click
        Dim Form223_1 As New Form243
        Form223_1.Show()
    End Sub

    Private Sub ButtonItem109_Click(sender As Object, e As EventArgs) Handles ButtonItem109.Click
        Dim Form222_1 As New Form150
        Form222_1.Show()
    End Sub

    Private Sub ButtonItem114_Click(sender As Object, e As EventArgs) Handles ButtonItem114.Click
        Dim Form215_1 As New Form215
        Form215_1.Show()
    End Sub

    Private Sub ButtonItem116_Click(sender As Object, e As EventArgs) Handles ButtonItem116.Click
        Dim Form227_1 As New Form227
        Form227_1.Show()
    End Sub

    Private Sub ButtonItem112_Click(sender As Object, e As EventArgs) Handles ButtonItem112.Click
        Dim Form224_1 As New Form224
        Form224_1.Show()
    End Sub

    ''' <summary>
    ''' Rewrites date text in every bill2 row, read in bdate order. Each row's bdate is formatted
    ''' through Todate2 and written into bdate, v_end, bill14 and bill37 of the row with the same
    ''' serial. Each write opens its own connection, so 100 rows mean 400 update statements. A
    ''' failed update shows its own message and the loop goes on. An exception elsewhere stops the
    ''' loop, and rows already written stay changed.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Try
            Dim bn As Integer
            Dim todat As String

            strSQL13 = "select * from bill2 order by bdate"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)

                ' The pattern string passed to Todate2 begins with a space, and the result is
                ' stored exactly as returned.
                todat = Todate2(data_row13("bdate"), " yyyy/MM/dd")

                update_record20("bill2", "bdate", "" & todat & "", "serial", data_row13("serial"))
                update_record20("bill2", "v_end", "" & todat & "", "serial", data_row13("serial"))

                update_record20("bill2", "bill14", "" & (todat) & "", "serial", data_row13("serial"))
                update_record20("bill2", "bill37", "" & (todat) & "", "serial", data_row13("serial"))

            Next

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4875")
        End Try

    End Sub

    Sub update_record20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' oCmd is a shared field and only its Connection is used. The statement itself runs
        ' through the local cmd bound to that same connection.
        oCmd = New Data.SqlClient.SqlCommand
        oCmd.Connection = New Data.SqlClient.SqlConnection(CSUD)

        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @value1" & " where " & t3 & " = @value2"
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@value1", If(t2, ""))
        cmd.Parameters.AddWithValue("@value2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A2838")
        Finally
            ' Closing in Finally releases the connection whether ExecuteNonQuery succeeded or its
            ' error was shown.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Walks bill2 rows with empty bill31, grouped by bnumber, and deletes rows by bill45. The
    ''' first row of each group is kept and sets bn to 1. Later bill45 = 0 rows are kept. The first
    ''' bill45 = 1 row sets bn to 0 and is deleted, and every later bill45 = 1 row in the group is
    ''' deleted too. For bill45 values 1,0,1,0,1 in one group, the rows are kept, kept, deleted,
    ''' kept, deleted.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Try
            Dim bn As Integer
            Dim todat As String
            Dim n, nn As String
            Dim kd As Integer
            Dim s, s1, s2, s3 As Decimal
            Dim y, t, np, np1 As Date
            Dim npt As String

            bn = 0
            ' bill31 = '' does not match rows whose bill31 is NULL, so those rows are never read.
            ' Ordering by serial inside each bnumber fixes which row counts as first in a group.
            strSQL13 = "select * from bill2 where bill31='' order by bnumber,serial"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            ' The DataSet is filled once before the loop. delet_record removes rows in the
            ' database only, so the rows being walked here do not shift.
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                nn = data_row13("bnumber")
                ' The first row always opens its bnumber's group and is kept, whatever its
                ' bill45.
                If i = 0 Then
                    n = nn
                    bn = 1
                Else
                    ' A bill45 = 0 row arriving while bn is 0 matches none of the three branches,
                    ' so it is kept and bn stays 0.
                    If n = nn Then
                        If data_row13("bill45") = 0 And bn = 1 Then
                            bn = 1
                        ElseIf data_row13("bill45") = 1 And bn = 1 Then
                            bn = 0
                            kd = data_row13("serial")
                            delet_record("bill2", data_row13("serial"))
                        ElseIf data_row13("bill45") = 1 And bn = 0 Then
                            bn = 0
                            kd = data_row13("serial")
                            delet_record("bill2", data_row13("serial"))

                        End If
                    ElseIf Not n = nn Then
                        ' A new bnumber starts a new group. Its first row is kept and bn goes back
                        ' to 1, whatever that row's bill45.
                        n = nn
                        bn = 1
                    End If


                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4883")
        End Try
    End Sub


    ''' <summary>
    ''' Reads a workbook the user picks and updates costs in bill5. Each sheet row gives a barcode
    ''' and a cost. The rows of bill5 whose bill8 equals that barcode are fetched. Only when exactly
    ''' one row matches is its ppu set to the cost and its msum to amo × cost. Barcodes with no
    ''' match or with several matches are skipped.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        Try
            Dim path As String
            Dim str As String

            Dim dataSet1 As New System.Data.DataSet
            Dim dataRowA As DataRow
            Dim cost As Decimal
            Dim sse As String
            Dim nn As Decimal
            Dim con_x As OleDbConnection
            Dim cmd_x As OleDbCommand
            Dim strSQL1 As String

            Try
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
                OpenFileDialog1.FilterIndex = 2

                ' If the dialog is cancelled, nothing is read. If it fails, path stays unset and
                ' the Excel read below ends in the outer Catch.
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    path = OpenFileDialog1.FileName
                    sse = OpenFileDialog1.SafeFileName.Length
                    'To Remove file name and get path alone.
                    Dim pathOnly As String = path.Substring(0, path.Length - sse - 1)
                Else
                    Return
                End If

            Catch ex As Exception

            End Try

            ' The chosen file path is placed, quoted, as the data source of an OLE DB connection
            ' opened as an Excel workbook.
            str = "Provider=Microsoft.ACE.OLEDB.12.0;" & "data source= '" & path & "';" & "Extended Properties=Excel 12.0;"
            ' Columns A through AZ are read. Cells are later looked up by header text, so the
            ' sheet needs header cells with exactly the names used below.
            strSQL1 = "Select * from [$A:AZ]"
            con_x = New OleDbConnection(str)
            cmd_x = New OleDbCommand(strSQL1, con_x)
            Dim da As New OleDbDataAdapter(cmd_x)
            da.Fill(dataSet1)

            Dim k As Integer
            Dim barcode As String
            k = dataSet1.Tables(0).Rows.Count - 1
            Focus()
            ProgressBar1.Visible = True
            For i = 0 To k
                dataRowA = dataSet1.Tables(0).Rows(i)
                ' Only surrounding spaces are trimmed, so the barcode must otherwise match bill8
                ' exactly.
                barcode = dataRowA("الباركود").ToString.Trim
                ' Val returns 0 for text that does not start with a number, so a blank or
                ' non-numeric cost cell stores a cost of 0.
                cost = Val(dataRowA("التكلفة").ToString.Trim)

                ' Format turns the cost into text using the countn pattern, and the assignment
                ' converts it back to Decimal. The stored cost therefore carries the pattern's
                ' rounding.
                cost = Format(cost, countn)
                strSQL13 = "select * from bill5 where bill8 = @barcode order by bnumber"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_adapter13.SelectCommand.Parameters.AddWithValue("@barcode", barcode)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                ' kk13 is the row count minus one, so 0 means exactly one match. With no match it
                ' is -1, and with several it is above 0.
                If kk13 = 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)

                    ' Example: amo 4 and a cost of 2.5 give msum 10 before countn formatting. A
                    ' non-numeric amo counts as 0 through Val.
                    nn = CDec(Val(data_row13("amo"))) * cost
                    nn = Format(nn, countn)

                    ' Both values are sent as text of Doubles, and the single matched row is
                    ' targeted by its serial.
                    update_record8("bill5", "ppu", "" & Convert.ToDouble(cost) & "", "msum", "" & Convert.ToDouble(nn) & "", "serial", data_row13("serial"))

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4884")
        End Try

    End Sub
    Private Sub ButtonItem117_Click(sender As Object, e As EventArgs) Handles ButtonItem117.Click
        Dim Form229_1 As New Form152
        Form229_1.Show()
    End Sub
    Private Sub ButtonItem118_Click(sender As Object, e As EventArgs) Handles ButtonItem118.Click
        ' The permission check comes before the window is built, and no MouseMove call precedes
        ' it.
        If uc160 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تقرير تحليل اسعار المواد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Dim FORM232_1 As New Form232
        FORM232_1.Show()
    End Sub
    Private Sub ButtonItem121_Click(sender As Object, e As EventArgs) Handles ButtonItem121.Click
        If uc176 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح تقرير تقرير مراجعة المشتريات التفصيلية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Return
        End If
        Dim Form236_8 As New Form236
        Form236_8.Show()
    End Sub
    ''' <summary>
    ''' Checks the whole trimmed text through txtxt on every change. A result of "R" or "A" each
    ''' shows its own warning, drops the last character and puts the caret at the end.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

        Dim kk As String

        kk = TextBox3.Text.Trim
        If txtxt(kk) = "R" Then
            MsgBox("المعذرة لا يمكن استخدام الرموز في اسم الملف ويجب أن يكون من أحرف بالأنكليزبة حصراً وأرقام ", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ' Assigning Text raises TextChanged again, so the shortened text goes through the same
            ' check before this call finishes.
            TextBox3.Text = Mid(TextBox3.Text, 1, Len(TextBox3.Text) - 1)
            TextBox3.Focus()
            TextBox3.SelectionStart = TextBox3.Text.Length
            TextBox3.SelectionLength = 0
            Exit Sub
        ElseIf txtxt(kk) = "A" Then
            MsgBox("المعذرة لا يمكن استخدام الأحرف العربية في اسم الملف ويجب أن يكون من أحرف بالأنكليزبة حصراً وأرقام ", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox3.Text = Mid(TextBox3.Text, 1, Len(TextBox3.Text) - 1)
            TextBox3.Focus()
            TextBox3.SelectionStart = TextBox3.Text.Length
            TextBox3.SelectionLength = 0
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' While RadioButton1 is checked, TextBox22 to TextBox25 are disabled. Otherwise they are
    ''' enabled.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked Then

            TextBox25.Enabled = False
            TextBox24.Enabled = False
            TextBox23.Enabled = False
            TextBox22.Enabled = False

        Else

            TextBox25.Enabled = True
            TextBox24.Enabled = True
            TextBox23.Enabled = True
            TextBox22.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Tests RadioButton1, not RadioButton6, so a change on either button leaves the four boxes
    ''' following RadioButton1's state.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged

        If RadioButton1.Checked Then

            TextBox25.Enabled = False
            TextBox24.Enabled = False
            TextBox23.Enabled = False
            TextBox22.Enabled = False

        Else

            TextBox25.Enabled = True
            TextBox24.Enabled = True
            TextBox23.Enabled = True
            TextBox22.Enabled = True

        End If

    End Sub

End Class
