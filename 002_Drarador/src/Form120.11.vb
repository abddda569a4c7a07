' Prints and saves journal vouchers on Form120. Printing checks the print permission and logs the
' action. It then refills the caltevik report rows for tarkhname from the voucher lines in bond1
' and the user's header settings in hamzatt. r_print_photo stores the header image in hamzaphp,
' and a report file is chosen before a Form76 preview opens. Saving commits the grid edit, rejects
' unbalanced totals, checks each filled line's account, calls bagket per line, registers unknown
' cost centers through mklfa and calls savee. State passes through shared module variables such as
' old_num, date_print, lode_rep, cr11 and erorr120.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' Only a print permission value of exactly 1 lets printing go on; any other value
            ' stops before logging or any table change.
            If ubondp <> 1 Then
                MsgBox("عذراً لاتملك صلاحية طباعة هذا السند", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If

            ' The print is logged with the date, the 12-hour and 24-hour times, the voucher number
            ' as a number, and the machine name and IP address, before any report data is built.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "سند قيد", "Journal voucher", reselw, rsbar, Val(old_num), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            Dim vv0 As Integer = Me.DataGridView1.CurrentCell.ColumnIndex
            ' The loop makes at most one pass and leaves through Exit For, so it only acts as a
            ' block around the print steps.
            For i = 0 To 0
                Dim vv1 As Integer = Me.DataGridView1.CurrentRow.Index
                Dim vvvv1 As Integer = vv1.ToString

                lap_datagridveiw1()

                ' Clears the caltevik rows tied to tarkhname so the report shows only the lines
                ' inserted below.
                delet_caltevik_n("caltevik", "hamza40", tarkhname)
                Dim qt As String = "سندات القيد"

                '===
                query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
                ' Fetches the report header settings stored for journal vouchers and the current
                ' user; a null user name is sent as an empty string.
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", qt)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so 0 means exactly one settings row and -1 means
                ' none; only the exactly-one case copies header fields below.
                kk3 = data_set3.Tables(0).Rows.Count - 1

                ' Voucher lines go into caltevik only when use_kind is 0; otherwise the preview
                ' opens without inserting rows.
                If use_kind = 0 Then

                    Dim d1 As Decimal = 0
                    Dim d2 As Decimal = 0

                    Dim a1 As Decimal = 0
                    Dim a2 As Decimal = 0
                    Dim t1 As String


                    ' t1 is the title printed on the report. When bas63 is empty or 0 it follows
                    ' the language setting, with 1 or 3 giving the Arabic text and 2 the English
                    ' text. Any other bas63 gives an empty title.
                    If bas63 = "" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            t1 = "برنامج ليبرا للمحاسبة"
                        ElseIf close_lan = "2" Then
                            t1 = "Drarador Accounting"
                        End If
                    ElseIf bas63 = 0 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            t1 = "برنامج ليبرا للمحاسبة"
                        ElseIf close_lan = "2" Then
                            t1 = "Drarador Accounting"
                        End If
                    Else
                        t1 = ""
                    End If

                    ' Loads every line of the voucher whose number is old_num.
                    strSQL4 = "select * from bond1 where bnumber = '" & old_num & "'"
                    data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1

                    ' date_print is taken from dedate only when the voucher has exactly one row.
                    If kk4 = 0 Then
                        data_row4 = data_set4.Tables(0).Rows(kk4)
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", qt)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        date_print = Format(data_row4("dedate"), "yyyy/MM/dd")
                    End If

                    ' Sums all debit and credit amounts, rounding each running total to the countn
                    ' format after every addition, then keeps the net on one side. For debits 150
                    ' and 0 with credits 0 and 100: d1 is 150, d2 is 100, so a1 is 50 and a2 is 0.
                    ' Equal totals give 0 on both sides.
                    For i4 = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(i4)

                        d1 = d1 + Val(data_row4("debt"))
                        d2 = d2 + Val(data_row4("credit"))

                        d1 = CDbl(d1.ToString(countn))
                        d2 = CDbl(d2.ToString(countn))

                        If d1 - d2 = 0 Then
                            a1 = 0
                            a2 = 0
                        ElseIf d1 - d2 > 0 Then
                            a1 = d1 - d2
                            a2 = 0
                        ElseIf d1 - d2 < 0 Then
                            a1 = 0
                            a2 = d2 - d1
                        End If

                    Next

                    ' Adds one caltevik row per voucher line. Each row carries the same totals d2,
                    ' d1, a1, a2 and the title t1. With exactly one settings row the hamza header
                    ' fields are copied; otherwise they are blank.
                    For i4 = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(i4)
                        If kk3 = 0 Then
                            data_row = data_set3.Tables(0).Rows(kk3)

                            ' The credit total d2 comes before the debit total d1, and bon13 is
                            ' passed twice, so any change must keep this positional order of
                            ' arguments.
                            Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas677, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), data_row4("debt"), data_row4("credit"), data_row4("bon10"), data_row4("declaration"), date_print, data_row4("bnumber"), data_row4("bkind"), data_row4("bnote"), data_row4("bal1"), data_row4("bal2"), data_row4("bname"), data_row4("bon1"), data_row4("bon2"), CStr(d2), CStr(d1), CStr(a1), CStr(a2), t1, data_row4("bon11"), data_row4("bon8"), data_row4("bon9"), data_row4("bon17"), data_row4("bon19"), data_row4("bon21"), data_row4("bon23"), data_row4("bon13"), data_row4("bon13"),
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "")

                        Else
                            ' The blank header arguments are 39 values, then tarkhname and bas677,
                            ' then 9 more, which lines up with hamza1 to hamza39, the two fixed
                            ' slots and hamza42 to hamza50 in the branch above.
                            Insert_record_caltevik("caltevik",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "",
                            tarkhname, bas677,
                            "", "", "", "", "", "", "", "", "",
                            data_row4("debt"), data_row4("credit"), data_row4("bon10"), data_row4("declaration"), date_print, data_row4("bnumber"), data_row4("bkind"), data_row4("bnote"), data_row4("bal1"), data_row4("bal2"), data_row4("bname"), data_row4("bon1"), data_row4("bon2"), CStr(d2), CStr(d1), CStr(a1), CStr(a2), t1, data_row4("bon11"), data_row4("bon8"), data_row4("bon9"), data_row4("bon17"), data_row4("bon19"), data_row4("bon21"), data_row4("bon23"), data_row4("bon13"), data_row4("bon13"),
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "", "", "",
                            "", "", "")
                        End If

                    Next

                End If

                ' Refreshes the stored header image for journal vouchers before the preview opens.
                r_print_photo(qt)

                ' Arabic settings 1 and 3 use Report311 or Report344 when bas679 is 1, and
                ' Report150 or Report151 otherwise. English uses Report183 or Report151. In each
                ' pair the second file is taken when bas139 is 1.
                If close_lan = "1" Or close_lan = "3" Then
                    If bas679 = "1" Then
                        If bas139 <> "1" Then
                            lode_rep = "Report311.rdlc"
                        ElseIf bas139 = 1 Then
                            lode_rep = "Report344.rdlc"
                        End If
                    Else
                        If bas139 <> "1" Then
                            lode_rep = "Report150.rdlc"
                        ElseIf bas139 = 1 Then
                            lode_rep = "Report151.rdlc"
                        End If
                    End If

                ElseIf close_lan = "2" Then
                    If bas139 <> "1" Then
                        lode_rep = "Report183.rdlc"
                    ElseIf bas139 = 1 Then
                        lode_rep = "Report151.rdlc"
                    End If
                End If

                Dim from76_1 = New Form76
                If close_lan = "1" Or close_lan = "3" Then
                    from76_1.Text = "معاينة سند قيد"
                ElseIf close_lan = "2" Then
                    from76_1.Text = "Preview Journal Voucher"
                End If
                from76_1.Show()
                ' lode_rep is cleared as soon as Show returns, so the preview must read it before
                ' that point.
                lode_rep = ""
                Exit For
            Next
        Catch ex As Exception
            ' Any failure in the print steps ends up here as a single message box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1235")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the single image kept in hamzaphp with the photo saved in hamzaph under the given
    ''' text, falling back to wph.jpg in folder pp1, and also shows it in PictureBox1.
    ''' </summary>
    Public Sub r_print_photo(r_photo As String)
        Try
            ' Emptying hamzaphp first leaves only the row inserted below.
            delet_hamzaphp("hamzaphp")

            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kkz As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim old_img As Image = PictureBox1.Image
            ' Only exactly one matching row uses the stored photo; no match or several matches
            ' fall back to the file.
            If kkz = 0 Then
                Dim x As Byte() = CType(data_set4.Tables(0).Rows(kkz)("photo"), Byte())

                ' The stream stays open because a GDI+ bitmap read from a stream needs that stream
                ' for as long as the bitmap is used.
                Dim ms As New MemoryStream(x)
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(ms)
            Else
                PictureBox1.Image = Bitmap.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous image is disposed only after the new one is assigned, so the picture
            ' box never holds a disposed image.
            If old_img IsNot Nothing Then old_img.Dispose()

            ' Re-encodes the displayed image in its own raw format to get the bytes to store.
            Dim ms1 As MemoryStream = New MemoryStream()
            PictureBox1.Image.Save(ms1, PictureBox1.Image.RawFormat)
            Dim data As Byte() = ms1.ToArray()
            ms1.Close()
            Dim sqlcon1 As New SqlConnection(CSUD)
            Dim cmm1 As SqlCommand = New SqlCommand
            Dim strInsert As String = "INSERT INTO hamzaphp(Photo)" _
                                      & "VALUES (@Photo)"
            Dim cmm As SqlCommand = New SqlCommand(strInsert, sqlcon1)
            cmm.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = data
            ' Finally closes the connection even when the insert throws; the error then reaches
            ' the outer message box.
            Try
                sqlcon1.Open()
                cmm.ExecuteNonQuery()
            Finally
                sqlcon1.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2871")
        End Try
    End Sub
    ''' <summary>
    ''' The menu entry runs the same handler as toolbar button 3.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu entry runs the same handler as toolbar button 1.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu print entry runs the print button handler, including its permission check.
    ''' </summary>
    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu entry runs the same handler as toolbar button 2.
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click
        ToolStripButton2_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Validates and saves the voucher in the grid; every failed check shows a message and returns
    ''' before savee is reached.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try
            ' save_b is set before any check, so it holds even when the save is cancelled or
            ' rejected.
            save_b = 2
            ' In demo mode c_dem checks bond1. When tajw becomes d, GroupBox23 is brought forward,
            ' the editing buttons and menu items are disabled, and nothing is saved.
            If demo1 = 1 Then
                c_dem("bond1")
                If tajw = "d" Then
                    GroupBox23.Visible = True

                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Exit Sub
                End If
            End If
            ' Commits the cell being edited so its value counts in the checks below.
            DataGridView1.EndEdit()
            ' Labels 11 and 12 must both read 0. Their text is converted to a number for the
            ' comparison, so non-numeric text raises an error that is caught at the end.
            If Label11.Text <> 0 Or Label12.Text <> 0 Then
                MsgBox("الرجاء التحقق من مجموع السند لانه غير متوازن", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            Dim acount1 As String
            ' lap_datagridveiw1 runs before the loops, which go up to cr11.
            lap_datagridveiw1()
            For i = 0 To cr11
                ' A missing cell value throws on ToString and is treated as empty; a line is
                ' checked only when both Column8 and Column7 are filled.
                Try
                    ttt1 = DataGridView1.Rows(i).Cells("Column8").Value.ToString
                    ttt2 = DataGridView1.Rows(i).Cells("Column7").Value.ToString
                Catch ex As Exception

                    ttt1 = ""
                    ttt2 = ""
                End Try

                If (ttt1 = "" Or ttt2 = "") Then
                    Continue For
                End If

                acount1 = DataGridView1.Rows(i).Cells("Column13").Value
                If acount1.Trim = "" Then
                    MsgBox("الرجاء التحقق من اسم الحساب في السطر " & i + 1, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
                ' The account must exist in treetable with cchek other than 2; the first line that
                ' fails stops the save.
                strSQL1 = "select * from treetable where acom = @acom AND cchek <> 2 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", acount1.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    MsgBox("هذا الحساب غير موجود " & acount1.Trim, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
9999:
            Next

            ' bas84 values 10, 1, 12 and 2 format the picker value directly. Values 6 and 0 take
            ' the displayed text and, when its third character is a slash, reorder day/month/year
            ' text into year/month/day. Any other bas84 leaves date1 unchanged.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                date1 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                date1 = CStr(Me.DateTimePicker1.Text)
                If date1.Substring(2, 1).ToString = "/" Then
                    Dim dd As String = date1.Substring(0, 2).ToString
                    Dim mm As String = date1.Substring(3, 2).ToString
                    Dim yy As String = date1.Substring(6, 4).ToString
                    date1 = yy & "/" & mm & "/" & dd
                End If
            End If

            ' A second pass over the same filled lines calls bagket with each account and date1,
            ' only after every account has passed validation.
            For i = 0 To cr11
                Try
                    ttt1 = DataGridView1.Rows(i).Cells("Column8").Value.ToString
                    ttt2 = DataGridView1.Rows(i).Cells("Column7").Value.ToString
                Catch ex As Exception

                    ttt1 = ""
                    ttt2 = ""
                End Try

                If (ttt1 = "" Or ttt2 = "") Then
                    Continue For
                End If
                acount1 = DataGridView1.Rows(i).Cells("Column13").Value
                bagket(acount1, date1)
5555:
            Next

            ' Only OK continues; the empty branch falls through to the cost center step.
            If MessageBox.Show("هل تريد حفظ هذا السند ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then

            Else
                Exit Sub
            End If

            ' When bas139 is not 1, one cost center from ComboBox19 is used. mklfa is called when
            ' no mklfa row with that name and mklfa8 of 1 exists.
            If bas139 <> "1" Then
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", Me.ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    mklfa(Me.ComboBox19.Text.Trim)
                End If
            ElseIf bas139 = 1 Then
                Dim mklfaall As String
                ' When bas139 is 1, each line's Column14 cost center is checked the same way, and
                ' empty cells are skipped.
                For i = 0 To cr11
                    mklfaall = DataGridView1.Rows(i).Cells("Column14").Value
                    ' A null cell becomes an empty string so the Trim below does not throw.
                    If mklfaall = Nothing Then mklfaall = ""
                    If (mklfaall.Trim) = "" Then
                        Continue For
                    End If
                    strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", mklfaall.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        mklfa(mklfaall.Trim)
                    End If
                Next
            End If

            ' savee reports failure through erorr120. A value of 0 continues with
            ' ToolStripButton1_Click; any other value shows a message and resets the flag to 0 for
            ' the next save.
            savee()
            If erorr120 = 0 Then
                ToolStripButton1_Click(sender, e)
            Else
                MsgBox("لم يتم حفظ القيد الرجاء التحقق منه", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                erorr120 = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "تنبيه")
        End Try

    End Sub

End Class
