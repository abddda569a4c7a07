' Saves, edits and prints output invoices built from the rows of DataGridView1, and holds the
' small SQL helpers those steps use. Process2_Exited, which ToolStripButton2 also calls, checks
' the warehouse and account fields and can run per-item limit checks. It then either saves a new
' invoice through sa or updates an existing one through upd, and can go on to print. Printing in
' ToolStripButton10_Click rewrites the caltevik report rows, one per grid row, and R_print_photo
' leaves one picture in hamzaphp before a Form76 preview opens. The methods share module-level
' state: cr11 as the last grid row index, refreshed by lap_datagridveiw1 before each loop, the
' bas6xx setting flags, add_fa, tajahl and the oCmd field.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of exactly 34 string values into the named table; a Nothing argument is
    ''' stored as an empty string, not as NULL.
    ''' </summary>
    Public Sub insert_record9(ByVal table_name As String, ByVal t1 As String, _
                                           ByVal t2 As String, ByVal t3 As String, _
                                           ByVal t4 As String, ByVal t5 As String, _
                                           ByVal t6 As String, ByVal t7 As String, _
                                           ByVal t8 As String, ByVal t9 As String, _
                                           ByVal t10 As String, ByVal t11 As String, _
                                           ByVal t12 As String, ByVal t13 As String, _
                                           ByVal t14 As String, ByVal t15 As String, _
                                           ByVal t16 As String, ByVal t17 As String, _
                                           ByVal t18 As String, ByVal t19 As String, _
                                           ByVal t20 As String, ByVal t21 As String, _
                                           ByVal t22 As String, ByVal t23 As String, _
                                           ByVal t24 As String, ByVal t25 As String, _
                                           ByVal t26 As String, ByVal t27 As String, _
                                           ByVal t28 As String, ByVal t29 As String, _
                                           ByVal t30 As String, ByVal t31 As String, _
                                           ByVal t32 As String, ByVal t33 As String, _
                                           ByVal t34 As String)
        ' The shared oCmd field is replaced on every call and only its Connection is used; the
        ' statement itself runs through the local CMD on that connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Only the table name is joined into the SQL text, and every value goes in as a parameter;
        ' with no column list, the table's column count and order must match the 34 values.
        Dim STR1 As String = "insert into " & table_name & _
               " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17," & _
               "@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34)"
        Dim CMD As New SqlCommand(STR1, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, _
                                t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        ' Parameter names are built from the array position, so index 0 becomes @t1 and index 33
        ' becomes @t34, matching the placeholders above.
        For i As Integer = 0 To vals.Length - 1
            CMD.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
        Next
        ' A failure is shown in a message box and not rethrown, so the caller cannot tell that the
        ' insert did not happen.
        Try
            oCmd.Connection.Open()
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4942")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes each line total as Column7 times Column3 into Column8, and shows the Column3 sum
    ''' in Label47 and the Column8 sum in Label3.
    ''' </summary>
    Public Sub ref()
        Dim o, oo As Decimal
        Call lap_datagridveiw1()
        ' The loop runs from 0 to cr11 inclusive, so cr11 is taken as the last row index and a
        ' value of -1 skips the loop.
        For tyy = 0 To cr11
            o += DataGridView1.Rows(tyy).Cells("Column3").Value
            ' Val turns text into a number and turns blank cells into 0; for example, Column7 of
            ' 2.5 and Column3 of 4 give a Column8 of 10.
            DataGridView1.Rows(tyy).Cells("Column8").Value = (Val(DataGridView1.Rows(tyy).Cells("Column7").Value) * Val(DataGridView1.Rows(tyy).Cells("Column3").Value))
            oo += DataGridView1.Rows(tyy).Cells("Column8").Value
        Next
        Label2.Text = cr12
        Label47.Text = o
        Label3.Text = oo
    End Sub
    ''' <summary>
    ''' Deletes the rows where column t1 equals value t2 and column t3 equals value t4; both column
    ''' names go into the SQL text, and only the two values are parameters.
    ''' </summary>
    Public Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim STR9 As String = "delete from " & table_name & " where " & t1 & " = @v2 and " & t3 & " = @v4 "

        Dim CMD As New SqlCommand(STR9, oCmd.Connection)
        CMD.Parameters.AddWithValue("@v2", If(t2, ""))
        CMD.Parameters.AddWithValue("@v4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4974")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the save or update of the current invoice, both when Process2 exits and when
    ''' ToolStripButton2 is clicked; any early Exit Sub leaves the invoice unsaved.
    ''' </summary>
    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process2.Exited
        Try
            ' In demo mode, c_dem can set tajw to "d", which shows GroupBox23, disables
            ' ToolStripButton2 and ToolStripButton3, and stops before anything is saved.
            If demo1 = 1 Then
                Call c_dem("drarador39")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If


            ' Saving is skipped while either ToolStripLabel4 or ToolStripLabel5 is visible.
            If ToolStripLabel5.Visible = True Or ToolStripLabel4.Visible = True Then
                Exit Sub
            End If
            ' Commits a cell still being edited, so that ref and the row loops below read its new
            ' value.
            DataGridView1.EndEdit()
            ' bas632 decides which of d_mklfa and C_mklfa take the ComboBox19 text: "1" the first,
            ' "2" the second, "3" both; any other value leaves both unchanged.
            If bas632 = "1" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ""
            ElseIf bas632 = "2" Then
                d_mklfa = ""
                C_mklfa = ComboBox19.Text.Trim
            ElseIf bas632 = "3" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ComboBox19.Text.Trim
            End If

            Call ref() : Call ComboBox2_SelectedIndexChanged(sender, e)
            KIND_A = "فاتورة اخراج" : KIND_E = "Output invoice"
            KIND_R = "i26"
            KIND_BA = "آجل" : KIND_BE = "Credit"
            ' The date is formatted as yyyy/MM/dd, and the hour and minute from DateTimePicker2 go
            ' through For_time, whose result Tdatet is kept in tt_time1.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            Call For_time(h400, m400) : tt_time1 = Tdatet

            Call lap_datagridveiw1()
            ' All the checks and the save below run only when the grid has at least one row.
            If cr11 >= 0 Then
                If ComboBox2.Text = "" Then
                    ' 524288 + 64 is MsgBoxStyle.MsgBoxRight plus MsgBoxStyle.Information, giving
                    ' a right-aligned information box.
                    MsgBox("! يرجى تحديد مستودع للفاتورة ", 524288 + 64, "تنبيه")
                    ComboBox2.Select() : ComboBox2.Focus() : Exit Sub
                End If
                If TextBox2.Text.Trim = "" Then
                    MsgBox("! يرجى ادخال اسم حساب لهذه الفاتورة ", 524288 + 64, "تنبيه")
                    TextBox2.Select() : TextBox2.Focus() : Exit Sub
                End If
                ' Limit checks run only when tajahl is 0, and only for a new invoice (add_fa = 0);
                ' mode 1 reports into ListView3 and mode 2 into ListView2.
                If tajahl = 0 Then
                    If bas625 = "1" Then
                        ' amok is cleared before the loop, so a 1 left over from an earlier
                        ' attempt does not block this save.
                        ListView3.Items.Clear() : amok = 0
                        If add_fa = 0 Then
                            For ty = 0 To cr11
                                mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), _
                                          DataGridView1.Rows(ty).Cells("Column4").Value, datese, 1)
                            Next
                        End If
                        ' When a limit is flagged, the matching list is shown in GroupBox22, clos1
                        ' is set to 1 and the save stops here.
                        If amok = 1 Then
                            GroupBox22.Visible = True : ListView2.Visible = False : ListView3.Visible = True
                            ListView3.BringToFront()
                            GroupBox22.BringToFront() : clos1 = 1 : Exit Sub
                        End If
                    End If
                    If bas626 = "1" Then
                        ListView2.Items.Clear() : amok1 = 0
                        If add_fa = 0 Then
                            For ty = 0 To cr11
                                mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), _
                                          DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2)
                            Next
                        End If
                        If amok1 = "1" Then
                            GroupBox22.Visible = True : ListView3.Visible = False : ListView2.Visible = True
                            ListView2.BringToFront()
                            GroupBox22.BringToFront() : clos1 = 1 : Exit Sub
                        End If
                    End If
                End If

                ' add_fa "0" saves a new invoice through sa, and add_fa "1" updates the loaded one
                ' through upd; any other value saves nothing.
                If add_fa = "0" Then
                    If tajahl = "0" Then
                        If bas624 = "1" Then
                            ' The confirmation appears only when bas624 is "1" and tajahl is "0";
                            ' cancelling leaves the invoice unsaved.
                            If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                Exit Sub
                            End If
                        End If
                    End If
                    Call sa()
                    ' After saving, bas633 "1" goes straight to the print preview in
                    ' ToolStripButton10_Click, and "2" goes to ToolStripSplitButton3 instead.
                    If bas633 = "1" Then
                        ToolStripButton10_Click(sender, e)
                    ElseIf bas633 = "2" Then
                        ToolStripSplitButton3_ButtonClick(sender, e)
                    End If
                    Call ToolStripButton1_Click(sender, e)
                    If bas624 = "1" Then
                        ProgressBar1.Value = 100
                        MsgBox("تمت عملية الحفظ بنجاح", 524288 + 64, "تنبيه")
                    End If
                    ' Form76 is brought to the front after a new invoice is saved.
                    Form76.Activate() : Form76.BringToFront()
                ElseIf add_fa = "1" Then
                    If tajahl = "0" Then
                        If bas624 = "1" Then
                            ' close_lan chooses the prompt language: "1" or "3" gives Arabic, "2"
                            ' gives English, and any other value skips the prompt and updates at
                            ' once.
                            If close_lan = "1" Or close_lan = "3" Then
                                If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                    Exit Sub
                                End If
                            ElseIf close_lan = "2" Then
                                If MessageBox.Show("Are you sure you want to modify this bill", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                    ' tajahl and dkyf are reset straight after the update, so the next save asks
                    ' for confirmation and runs the limit checks again.
                    Call upd() : tajahl = "0" : dkyf = "0"
                    If bas624 = "1" Then
                        ProgressBar1.Value = 100
                        MsgBox("تمت عملية التعديل بنجاح", 524288 + 64, "تنبيه")
                    End If
                    If bas633 = "1" Then
                        ToolStripButton10_Click(sender, e)
                    ElseIf bas633 = "2" Then
                        ToolStripSplitButton3_ButtonClick(sender, e)
                    End If

                    Call ToolStripTextBox1_Leave(sender, e)
                End If
                ' The flags are reset only on the paths that reach here; the Finally below still
                ' zeroes the progress bar after an error or early exit.
                tajahl = "0" : ProgressBar1.Value = 0 : clos1 = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")
        Finally
            ProgressBar1.Value = 0
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Call Process2_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Builds the print data for the current invoice in caltevik, then opens a Form76 preview of
    ''' Report270.rdlc.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Try
            Dim col_num As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim num_r As String = DataGridView1.CurrentRow.Index
            Dim shift As Integer
            shift = num_r.ToString()
            Dim sih As String : Dim s10 As Integer
            Dim s11 As Decimal
            Dim dat, Hsh1, TEXT1 As String
            Dim ss5 As Double
            ' Refreshes cr11 and runs the ToolStripTextBox1 leave handler before any rows are
            ' read.
            Call lap_datagridveiw1() : Call ToolStripTextBox1_Leave(sender, e)

            Dim tidat As String
            tidat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' The delete keyed on hamza40 and tarkhname runs before the inserts; each inserted row
            ' carries tarkhname in the same fortieth value position.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' Writes an audit entry for this print, with the current date, both 12-hour and
            ' 24-hour times, the user, the PC name and the IP address.
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), _
                                     Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), _
                                     user_name, "طباعة", "Print", "فاتورة اخراج", _
                                     "Output invoice", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", _
                                     "", "", "", "", "", "")

            sih = "فاتورة اخراج"
            ' Loads the print header template saved for output invoices and the current user.
            query3 = "select * from hamzatt where hamza1 = @sih and hamza15 = @user"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@sih", sih)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user", If(user_name, ""))
            data_set3 = New System.Data.DataSet()
            ' kk3 is the row count minus one, so kk3 = 0 means exactly one template matched; with
            ' none or several, the header fields below are written blank.
            data_adapter3.Fill(data_set3) : kk3 = data_set3.Tables(0).Rows.Count - 1
            dateh = Format(DateTimePicker1.Value, "yyyy/MM/dd") : s11 = 0
            For s10 = 0 To cr11
                s11 += Val(DataGridView1.Rows(s10).Cells("Column3").Value)
            Next
            m400 = DateTimePicker2.Value.Minute : h400 = DateTimePicker2.Value.Hour
            Call For_time(h400, m400)
            If bas63 = "" Then
            Else
                ss5 = bas63
            End If

            TEXT1 = "( " & ToolStripTextBox1.Text & " )"
            sih = "فاتورة اخراج"
            ' One caltevik row is written per grid row. s10 + 1 is the 1-based line number, and
            ' Label47.Text repeats the Column3 total on every row.
            For s10 = 0 To cr11
                ' With one template, its hamza1–hamza50 fields fill the header slots; tarkhname
                ' and bas677 replace hamza40 and hamza41.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Call Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), _
                                data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), _
                                data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), _
                                data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), _
                                data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), _
                                data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), _
                                data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), _
                                data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), _
                                tarkhname, bas677, data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), _
                                data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), _
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", sih, dateh, _
                                ComboBox2.Text, ToolStripComboBox2.Text, TextBox7.Text, TextBox3.Text, ToolStripTextBox1.Text, s10 + 1, Label47.Text, _
                                DataGridView1.Rows(s10).Cells("Column4").Value, DataGridView1.Rows(s10).Cells("Column3").Value, DataGridView1.Rows(s10).Cells("Column15").Value, _
                                DataGridView1.Rows(s10).Cells("Column2").Value, DataGridView1.Rows(s10).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", _
                                 "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                 "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Same row layout as above, with the template slots left empty.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                tarkhname, bas677, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", sih, dateh, _
                                ComboBox2.Text, ToolStripComboBox2.Text, TextBox7.Text, TextBox3.Text, ToolStripTextBox1.Text, s10 + 1, Label47.Text, _
                                DataGridView1.Rows(s10).Cells("Column4").Value, DataGridView1.Rows(s10).Cells("Column3").Value, DataGridView1.Rows(s10).Cells("Column15").Value, _
                                DataGridView1.Rows(s10).Cells("Column2").Value, DataGridView1.Rows(s10).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", _
                                 "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                 "", "", "", "", "", "", "", "", "", "")
                End If

            Next
            ' R_print_photo must run before the preview opens, so that hamzaphp holds the picture
            ' for this invoice kind.
            Call R_print_photo(sih) : lode_rep = "Report270.rdlc"
            ' lode_rep holds the report name only across the Show call of the new Form76 and is
            ' cleared straight after it.
            Dim SSS1 As New Form76 : SSS1.Text = "معاينة فاتورة اخراج" : SSS1.Show() : lode_rep = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5103")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces everything in hamzaphp with one picture: the hamzaph photo whose txt matches
    ''' r_photo, or else the file wph.jpg under pp1.
    ''' </summary>
    Public Sub R_print_photo(ByVal r_photo As String)
        Try
            Call Delet_hamzaphp("hamzaphp")
            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New System.Data.DataSet()
            Dim kl4 As Integer
            ' kl4 is the match count minus one, so the stored photo is used only when exactly one
            ' row matches; zero or several matches fall back to the file.
            data_adapter4.Fill(data_set4) : kl4 = data_set4.Tables(0).Rows.Count - 1
            Dim oldImage As Image = PictureBox1.Image
            If kl4 = 0 Then
                Dim rowData() As Byte = DirectCast(data_set4.Tables(0).Rows(kl4)("photo"), Byte())
                ' The stream is kept open, because an Image created with FromStream needs its
                ' stream for as long as the image is in use.
                Dim ms As New MemoryStream(rowData)
                PictureBox1.Image = Image.FromStream(ms)
            ElseIf kl4 <> 0 Then
                PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            ' The previous image is disposed only after PictureBox1 holds the new one.
            If oldImage IsNot Nothing Then oldImage.Dispose()
            Dim MS1 As New System.IO.MemoryStream
            ' The picture is encoded again in the format it was loaded from, and those bytes are
            ' stored in the Photo column.
            PictureBox1.Image.Save(MS1, PictureBox1.Image.RawFormat)
            Dim arrImage() As Byte = MS1.ToArray()
            MS1.Close()
            Using con As New SqlConnection(CSUD)
            Dim str As String
            Dim oCmd1 As New SqlCommand
            str = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim Cmd As New SqlCommand(str, con)
            Cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage
            con.Open()
            Cmd.ExecuteNonQuery()
            con.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4993")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the named table. The connection is opened before the Try, so a failed
    ''' open goes to the caller instead of this method's message box.
    ''' </summary>
    Public Sub Delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim STR8 As String = "delete from " & table_name

        Dim CMD As New SqlCommand(STR8, oCmd.Connection)
        Try
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4994")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
