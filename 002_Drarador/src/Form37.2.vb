' Runs the order-edit part of this form. It loads an item's photo and priced options into a
' centred panel, adds a button per option, and logs chosen options plus one free-text special edit
' as rows in DataGridViewX1, whose Column28 sum goes into Label96 and Label97. It also sums four
' payment boxes against the total in Label13, and re-prices DataGridView1's Column16 from
' treetable1 whenever DateTimePicker1 changes. Shared fields pass state between handlers: DXV1 is
' the last written edit row, crx11 is the edit grid's upper bound, and qr001 to qr005 mirror
' display values.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.IO
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView
Imports System.Data.OleDb

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripComboBox2_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox2.Click

    End Sub

    ''' <summary>
    ''' Pre-fills the first payment box with the whole total, but only while SwitchButton1 is on and
    ''' the other three payment boxes read as zero, so a split payment the user typed is never
    ''' overwritten.
    ''' </summary>
    Private Sub Label13_TextChanged(sender As Object, e As EventArgs) Handles Label13.TextChanged
        ' Val reads empty or non-numeric text in the three payment boxes as zero, since this
        ' handler has no Try.
        If Me.SwitchButton1.Value = True AndAlso (Val(Me.TextBox25.Text.Trim()) = 0 And Val(Me.TextBox27.Text.Trim()) = 0 And Val(Me.TextBox29.Text.Trim()) = 0) Then
            ' Writing TextBox22 raises TextBox22_TextChanged, which recomputes the paid sum and
            ' the difference from this same total.
            Me.TextBox22.Text = Val(CDbl(Me.Label13.Text))
        End If
    End Sub

    Private Sub buttonItem5_Click(sender As Object, e As EventArgs) Handles buttonItem5.Click

        Dim obj As New Form248
        obj.Show()
    End Sub

    ''' <summary>
    ''' Closes the option panel and re-enables Label34 to Label37, which ButtonX15_Click disables
    ''' while the panel is open; the edit grid is left as it is.
    ''' </summary>
    Private Sub ButtonX19_Click(sender As Object, e As EventArgs) Handles ButtonX19.Click
        GroupPanel2.Visible = False
        GroupPanel2.SendToBack()
        Label34.Enabled = True
        Label35.Enabled = True
        Label36.Enabled = True
        Label37.Enabled = True
    End Sub

    Private Sub ButtonX18_Click(sender As Object, e As EventArgs) Handles ButtonX18.Click
        GroupPanel2.Visible = False
        GroupPanel2.SendToBack()
        Label34.Enabled = True
        Label35.Enabled = True
        Label36.Enabled = True
        Label37.Enabled = True
    End Sub

    ''' <summary>
    ''' Same close as ButtonX19, then lap_datagridveiwx1 runs on the edit grid; any exception is
    ''' swallowed silently.
    ''' </summary>
    Private Sub ButtonX17_Click(sender As Object, e As EventArgs) Handles ButtonX17.Click
        Try
            GroupPanel2.Visible = False
            GroupPanel2.SendToBack()
            Label34.Enabled = True
            Label35.Enabled = True
            Label36.Enabled = True
            Label37.Enabled = True
            lap_datagridveiwx1()
            For i = 0 To crx11
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonX23_Click(sender As Object, e As EventArgs) Handles ButtonX23.Click
        GroupBox1.Visible = False
        TextBox14.Text = ""
    End Sub

    ''' <summary>
    ''' Saves the note text into Column60 of row uu, the row index the editor was opened for, then
    ''' hides and empties the note box.
    ''' </summary>
    Private Sub ButtonX21_Click(sender As Object, e As EventArgs) Handles ButtonX21.Click
        DataGridView1.Rows(uu).Cells("Column60").Value = TextBox14.Text.Trim
        GroupBox1.Visible = False
        TextBox14.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the note editor pre-filled with Column60 of row uu, so ButtonX21 writes back to the
    ''' same row.
    ''' </summary>
    Private Sub ButtonX22_Click(sender As Object, e As EventArgs) Handles ButtonX22.Click
        TextBox14.Text = DataGridView1.Rows(uu).Cells("Column60").Value
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
    End Sub

    Private Sub ButtonX15_Click(sender As Object, e As EventArgs) Handles ButtonX15.Click
        Try
            ' With no current row this throws, and the outer Catch only reports it when
            ' GroupPanel2 is already visible; otherwise the click does nothing.
            Dim rr As Integer = Me.DataGridView1.CurrentRow.Index
            Dim x As Integer = CInt(rr.ToString)
            i_kode1 = DataGridView1.Rows(x).Cells("Column1").Value.ToString
            i_kode2 = DataGridView1.Rows(x).Cells("Column2").Value.ToString

            ' add panel2
            GroupPanel2.Top = CInt(Me.Height / 2 - GroupPanel2.Height / 2)
            ' Centres the panel in the form; for a 600-pixel-high form and a 200-pixel panel, Top
            ' becomes 200.
            GroupPanel2.Left = CInt(Me.Width / 2 - GroupPanel2.Width / 2)
            GroupPanel2.Visible = True
            GroupPanel2.BringToFront()
            GroupPanel2.Select()
            ' disble and enable
            Label34.Enabled = False
            Label35.Enabled = False
            Label36.Enabled = False
            Label37.Enabled = False
            LabelX1.Text = i_kode2

            DataGridViewX1.Rows.Clear()
            ' Gives the edit grid 25 empty rows up front, because ClickButton5 and
            ' TextBox13_TextChanged write into existing rows by index instead of adding rows.
            DataGridViewX1.Rows.Add(25)
            coloring_rows_DataGridViewx(DataGridViewX1)
            AutoNumberDataGridRowsx(DataGridViewX1)

            ' DXV1 is the last used edit row; the first option clicked increments it and lands in
            ' row 2.
            DXV1 = 1
            TextBox13.Text = ""
            TextBox19.Text = "0"

            ' image

            Try
                ' statment
                strSQL2 = "select * from drarador_ph02 where taa01 = @taa01 "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", If(i_kode1, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                Dim kk2 As Integer = data_set2.Tables(0).Rows.Count - 1

                ' kk2 is Rows.Count - 1, so a photo is shown only when exactly one row matches;
                ' zero or several matches clear the picture.
                If kk2 = 0 Then

                    Dim MyData2() As Byte = data_set2.Tables(0).Rows(kk2).Item("photo")
                    Dim ms2 As New MemoryStream(MyData2)

                    PictureBox10.Image = Image.FromStream(ms2)
                Else
                    PictureBox10.ImageLocation = ""
                    PictureBox10.Image = Nothing
                End If
            Catch ex As Exception
                ' A photo failure is reported here and loading continues, so the options below
                ' still appear.
                MsgBox("هناك خطأ في صورة المجموعة رقم  " & i_kode1 & " " & i_kode2, +MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            End Try

            ' extra
            PanelEx10.Controls.Clear()
            'select ' statment
            strSQL5 = "select * from drarador51 where taa01 = @taa01 order by serial"
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@taa01", If(i_kode1, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            Label82.Visible = False
            Label87.Visible = False
            Label83.Visible = False
            Label88.Visible = False
            Label84.Visible = False
            Label89.Visible = False
            Label85.Visible = False
            Label90.Visible = False
            Label86.Visible = False
            Label94.Visible = False
            ' The size captions and prices come from the last row in serial order, while every row
            ' gets a button below.
            If kk5 >= 0 Then
                data_row6 = data_set5.Tables(0).Rows(kk5)

                ' A taa03 of "1" shows one price (taa04) and hides all four size slots; otherwise
                ' each size slot appears only when its own flag column holds its expected digit.
                If data_row6("taa03") = "1" Then
                    ' Label87
                    Label82.Visible = True
                    Label87.Visible = True
                    Label87.Text = Val(data_row6("taa04"))

                    ' Label83
                    Label83.Visible = False
                    Label88.Visible = False

                    ' Label84
                    Label84.Visible = False
                    Label89.Visible = False

                    ' Label85
                    Label85.Visible = False
                    Label90.Visible = False

                    ' Label86
                    Label86.Visible = False
                    Label94.Visible = False


                Else

                    Label82.Visible = False
                    Label87.Visible = False


                    If data_row6("taa15") = "2" Then

                        Label83.Text = data_row6("taa10")
                        ' An empty caption from the database is replaced by a default word so the
                        ' visible price never sits beside a blank label.
                        If Label83.Text = "" Then
                            Label83.Text = "صغير"

                        End If
                        Label83.BackColor = Color.Bisque
                        Label83.BorderStyle = BorderStyle.None
                        Label83.Visible = True
                        Label88.Visible = True
                        Label88.Text = Val(data_row6("taa05"))
                    Else

                    End If

                    If data_row6("taa16") = "3" Then
                        Label84.Text = data_row6("taa11")
                        If Label84.Text = "" Then
                            Label84.Text = "وسط"

                        End If
                        Label84.BackColor = Color.Bisque
                        Label84.BorderStyle = BorderStyle.None
                        Label84.Visible = True
                        Label89.Visible = True
                        Label89.Text = Val(data_row6("taa06"))
                    Else

                    End If

                    If data_row6("taa17") = "4" Then

                        Label85.Text = data_row6("taa12")
                        If Label85.Text = "" Then
                            Label85.Text = "وسط"

                        End If
                        Label85.BackColor = Color.Bisque
                        Label85.BorderStyle = BorderStyle.None
                        Label85.Visible = True
                        Label90.Visible = True
                        Label90.Text = Val(data_row6("taa07"))

                    Else


                    End If


                    If data_row6("taa18") = "5" Then

                        Label86.Text = data_row6("taa13")
                        If Label86.Text = "" Then
                            Label86.Text = "وسط"

                        End If
                        Label86.BackColor = Color.Bisque
                        Label86.BorderStyle = BorderStyle.None
                        Label86.Visible = True
                        Label94.Visible = True
                        Label94.Text = Val(data_row6("taa14"))


                    Else

                    End If

                End If


                ' creat panel
                xb = 0
                ' Lays the buttons out left to right in rows across PanelEx10, with gap th between
                ' buttons and at the edges, wrapping when emp_X, the width still free, is smaller
                ' than one button width.
                yb = 0
                pw = PanelEx10.Width
                th = bas149
                ' button_arr has kk5 + 1 slots, one per option row, and all are created before
                ' layout so the second loop can size and place them by index.
                Dim button_arr(kk5) As Button
                For J = 0 To kk5
                    button_arr(J) = New Button
                Next
                emp_X = pw
                For J = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(J)

                    button_arr(J).Width = bas147
                    button_arr(J).Height = bas148 * 1.5
                    Dim ss As FontStyle
                    ' bas157 = 1 gives bold and 0 gives italic; any other value leaves ss at its
                    ' default, regular.
                    If bas157 = 1 Then
                        ss = FontStyle.Bold
                    ElseIf bas157 = 0 Then
                        ss = FontStyle.Italic
                    End If

                    button_arr(J).Font = New System.Drawing.Font(bas150, bas151, ss, System.Drawing.GraphicsUnit.Point)


                    Dim st2 As String = data_row5("taa08")
                    Dim st1 As String = data_row5("taa09")


                    Dim st3 As String
                    st3 = st2 & Environment.NewLine & st1

                    button_arr(J).Text = st3
                    ' Example with pw = 400, bas147 = 100 and th = 10: the buttons go at x = 10,
                    ' 120 and 230, and emp_X falls to 280, 170 and then 60.
                    If emp_X >= bas147 Then
                        If J = 0 Then
                            row_b = 1
                            yb = th
                            xb = th
                            ' The first button uses the left margin plus its own width and right
                            ' gap, so xxb = 120 is where the next button starts.
                            emp_X = emp_X - (th + bas147 + th)
                            xxb = (th + bas147 + th)

                        Else


                            ' A button placed after a wrap reuses the row formula, so it shares
                            ' the y of the button that opened the row.
                            If row_b = 1 Then
                                yb = th
                            Else

                                yb = (bas148 * 1.5 + th) * (row_b - 1) + th

                            End If

                            xb = xxb
                            xxb = xxb + (bas147 + th)
                            emp_X = emp_X - (bas147 + th)

                        End If

                    Else
                        ' In the example, the fourth button finds only 60 free, so it starts row 2
                        ' at x = 10 and resets emp_X to 280.
                        row_b = row_b + 1
                        emp_X = pw
                        emp_X = emp_X - (th + bas147 + th)
                        ' Rows step by bas148 * 1.5 + th. With bas148 = 30 and th = 10, row 2 starts at
                        ' y = 65.
                        yb = (bas148 * 1.5 + th) * (row_b - 1) + th
                        xb = th
                        xxb = th + bas147 + th
                    End If

                    button_arr(J).Top = yb
                    button_arr(J).Left = xb
                    color2 = "16777215"

                    button_arr(J).BackColor = Color.FromArgb(color2)
                    PanelEx10.Controls.Add(button_arr(J))
                    ' Every option button shares ClickButton5, which reads the option back from
                    ' the button text, so the text format set above must stay name, newline,
                    ' price.
                    AddHandler button_arr(J).Click, AddressOf ClickButton5
                Next

            End If
            Label82.BackColor = Color.Bisque
            Label82.BorderStyle = BorderStyle.None

            Label83.BackColor = Color.Bisque
            Label83.BorderStyle = BorderStyle.None

            Label84.BackColor = Color.Bisque
            Label84.BorderStyle = BorderStyle.None

            Label85.BackColor = Color.Bisque
            Label85.BorderStyle = BorderStyle.None

            Label86.BackColor = Color.Bisque
            Label86.BorderStyle = BorderStyle.None
            PanelEx10.Enabled = True
            Label88.ForeColor = Color.Firebrick
            Label89.ForeColor = Color.Firebrick
            Label90.ForeColor = Color.Firebrick
            Label94.ForeColor = Color.Firebrick
            ' The panel finishes disabled even though it was just enabled, so its option buttons
            ' do not respond until other code enables PanelEx10.
            PanelEx10.Enabled = False
        Catch ex As Exception
            ' Errors close the panel through ButtonX19_Click before the message shows, so the
            ' labels it disabled are usable again.
            If GroupPanel2.Visible Then
                ButtonX19_Click(sender, e)
                MsgBox(ex.Message, +MsgBoxStyle.Exclamation, "تنبيه")
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Keeps at most one special-edit row: existing rows whose description starts with the
    ''' special-edit prefix are blanked, then TextBox13's text is written, with TextBox19's amount,
    ''' into the row after DXV1.
    ''' </summary>
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        Try
            Dim om As String = TextBox13.Text.Trim

            crx11 = DataGridViewX1.Rows.Count - 1
            Dim kosx As String
            For x As Integer = 0 To crx11
                kosx = DataGridViewX1.Rows(x).Cells("Column27").Value
                If kosx = "" Then Continue For
                ' Only the first nine characters are compared, which is the exact length of the
                ' special-edit prefix this method writes.
                kosx = kosx.Substring(0, 9)
                If kosx = "تعديل خاص" Then
                    DataGridViewX1.Rows(x).Cells("Column27").Value = ""
                    DataGridViewX1.Rows(x).Cells("Column28").Value = ""
                End If

            Next
            lap_datagridveiwx1()

            ' The new row goes after crx11 as lap_datagridveiwx1 leaves it; an empty TextBox13
            ' only clears the old row.
            DXV1 = crx11
            If om <> "" Then
                DXV1 = DXV1 + 1
                DataGridViewX1.Rows(DXV1).Cells("Column27").Value = "تعديل خاص   :  " & om
                DataGridViewX1.Rows(DXV1).Cells("Column28").Value = Val(TextBox19.Text.Trim)

            End If

            dvx1_ref()
        Catch ex As Exception
            MsgBox(ex.Message, +MsgBoxStyle.Exclamation, "DorroRio - A5605")
        End Try

    End Sub
    ''' <summary>
    ''' Changing the amount runs the whole rebuild, so the special-edit row is replaced and never
    ''' duplicated.
    ''' </summary>
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        TextBox13_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Also handles the form's own Click; the TypeOf check stops form clicks, since only option
    ''' buttons carry text to parse.
    ''' </summary>
    Public Sub ClickButton5(sender As Object, e As EventArgs) Handles Me.Click
        If Not TypeOf sender Is Button Then Exit Sub
        Dim Str9 As String
        Dim name_part As String
        Try

            Dim senderButton As Button = CType(sender, Button)
            Dim senderButtonText As String = senderButton.Text
            T_name1 = senderButtonText
            If T_name1 = "" Then Exit Sub
            Dim st1 As String
            Dim jjj As String = vbLf
            ' Scans backwards for the line feed. For "AB" & vbCrLf & "5" (length 5) it is found at
            ' tkz = 1, giving Str9 = "5" and name_part = the first 5 - 2 - 1 = 2 characters, "AB",
            ' which drops the carriage return too.
            For tkz = 0 To T_name1.Length - 1
                st1 = T_name1.Substring(T_name1.Length - 1 - tkz, 1)
                If st1 = jjj Then
                    Str9 = T_name1.Substring(T_name1.Length - tkz, tkz)
                    name_part = T_name1.Substring(0, T_name1.Length - 2 - tkz)
                    Exit For
                End If
            Next

            ' Button colour is the selection state: green means the option is already in the edit
            ' grid, so a second click removes it.
            If senderButton.BackColor = Color.Green Then
                senderButton.UseVisualStyleBackColor = True
                senderButton.BackColor = Color.LightGray

                Dim data_name1 As String = "تعديل   :  " & name_part
                lap_datagridveiwx1()
                ' Every row whose description equals this option's text is removed, and one blank
                ' row is added for each, so the grid keeps its row count for index writes.
                For u1 = 0 To crx11
                    If data_name1 = DataGridViewX1.Rows(u1).Cells("Column27").Value Then
                        DataGridViewX1.Rows.RemoveAt(u1)
                        DXV1 = DXV1 - 1

                        DataGridViewX1.Rows.Add(1)
                        coloring_rows_DataGridViewx(DataGridViewX1)
                        AutoNumberDataGridRowsx(DataGridViewX1)
                    End If
                Next

            Else
                ' Selecting marks the button green and writes name and price into the next row,
                ' DXV1 + 1.
                senderButton.BackColor = Color.Green
                DXV1 = DXV1 + 1
                DataGridViewX1.Rows(DXV1).Cells("Column27").Value = "تعديل   :  " & name_part
                DataGridViewX1.Rows(DXV1).Cells("Column28").Value = Str9
            End If

            dvx1_ref()
        Catch ex As Exception
            MsgBox(ex.Message, +MsgBoxStyle.Exclamation, "DorroRio - A5600")
        End Try

    End Sub
    ''' <summary>
    ''' Sums Column28 of rows 1 to crx11 that have a description into Label96, then puts Label95
    ''' plus that sum into Label97; row 0 is not counted.
    ''' </summary>
    Sub dvx1_ref()

        Try
            lap_datagridveiwx1()
            Dim TOTAL_cost As Decimal : TOTAL_cost = 0



            For i02 = 1 To crx11
                If DataGridViewX1.Rows(i02).Cells("Column27").Value <> "" Then
                    TOTAL_cost = TOTAL_cost + Val(DataGridViewX1.Rows(i02).Cells("Column28").Value)
                End If

            Next
            Label96.Text = TOTAL_cost

            Label97.Text = Val(Label95.Text) + Val(Label96.Text)

        Catch ex As Exception
            MsgBox(ex.Message, +MsgBoxStyle.Exclamation, "DorroRio - A5604")
        End Try
    End Sub

    Private Sub buttonItem4_Click(sender As Object, e As EventArgs) Handles buttonItem4.Click
        Dim obj As New Form245
        obj.Show()
    End Sub

    Private Sub Label53_TextChanged(sender As Object, e As EventArgs) Handles Label53.TextChanged
        ' qr001 to qr005 copy display values into shared fields; qr003 copies Label30 only when
        ' Label30 is clicked, not when its text changes.
        qr005 = Label53.Text

    End Sub

    Private Sub Label56_TextChanged(sender As Object, e As EventArgs) Handles Label56.TextChanged
        qr004 = Label56.Text
    End Sub

    Private Sub Label30_Click(sender As Object, e As EventArgs) Handles Label30.Click
        qr003 = Label30.Text.Trim

    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        qr001 = TextBox4.Text.Trim
    End Sub

    Private Sub Label11_TextChanged(sender As Object, e As EventArgs) Handles Label11.TextChanged

        ' In mode "N", a change to Label11 moves the date to now unless bas717 is "1"; a changed
        ' date then re-prices through DateTimePicker1_ValueChanged.
        If Stattt = "N" Then
            If bas717 <> "1" Then
                Me.DateTimePicker1.Value = Now
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles Label11 as well, so in mode "N" the same change also stamps the current time into
    ''' Label30.
    ''' </summary>
    Private Sub Label10_TextChanged(sender As Object, e As EventArgs) Handles Label11.TextChanged

        If Stattt = "N" Then
            Me.Label30.Text = Format(Now, "h:mm tt")
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Try
            lap_datagridveiw1()

            ' With no rows in the main grid both totals are zeroed and no lookup runs.
            If cr11 < 0 Then
                Label22.Text = 0
                Label23.Text = 0
                Exit Sub
            Else

            End If
            For j1 As Integer = 0 To cr12
                Dim K_kode As String = Me.DataGridView1.Rows(j1).Cells("Column1").Value
                ' The row code may match the main number or either alternative code column; a
                ' price is set only when exactly one treetable1 row matches, otherwise Column16
                ' keeps its value.
                strSQL25 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"
                data_adapter25 = New SqlClient.SqlDataAdapter(strSQL25, CSUD)
                data_adapter25.SelectCommand.Parameters.AddWithValue("@kode", If(K_kode, ""))
                data_set25 = New DataSet
                data_adapter25.Fill(data_set25)
                kk25 = data_set25.Tables(0).Rows.Count - 1
                If kk25 = 0 Then
                    data_row25 = data_set25.Tables(0).Rows(kk25)
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    qr002 = datese_vat
                    Dim labo As String
                    ' The date, formatted as yyyy/MM/dd, is compared as a string with the limits
                    ' bas719, bas722 and bas725 in turn, which picks trem61, trem68, trem69 and
                    ' finally trem70; the last test is true for any value, so it is the fallback.
                    If datese_vat <= bas719 Then
                        labo = Val(data_row25("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        labo = Val(data_row25("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        labo = Val(data_row25("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        labo = Val(data_row25("trem70"))
                    End If
                    Me.DataGridView1.Rows(j1).Cells("Column16").Value = labo
                End If
            Next j1
            ' tut runs once after every row is re-priced.
            tut()
        Catch ex As Exception
            MsgBox(ex.Message, +MsgBoxStyle.Exclamation, "DorroRio - A5099")
        End Try
    End Sub

    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged
        Try

            ' Any blank or non-numeric payment box makes CDbl throw, and the empty Catch leaves
            ' the totals as they were. Example: 50 + 20 + 0 + 0 against a total of 100 gives
            ' Label91 = 70 and Label92 = -30.
            Dim IN1 As Decimal = CDbl(TextBox22.Text.Trim)
            Dim IN2 As Decimal = CDbl(TextBox25.Text.Trim)
            Dim IN3 As Decimal = CDbl(TextBox27.Text.Trim)
            Dim IN4 As Decimal = CDbl(TextBox29.Text.Trim)
            Dim AA1 As Decimal = IN1 + IN2 + IN3 + IN4
            Label91.Text = AA1
            Label92.Text = Val(Label91.Text) - Val(CDbl(Label13.Text))
            TextBox5.Text = Val(Label91.Text)
            Label20.Text = Val(Label92.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same recalculation as TextBox22_TextChanged, so an edit to either box refreshes the paid sum
    ''' and the difference.
    ''' </summary>
    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged
        Try

            Dim IN1 As Decimal = CDbl(TextBox22.Text.Trim)
            Dim IN2 As Decimal = CDbl(TextBox25.Text.Trim)
            Dim IN3 As Decimal = CDbl(TextBox27.Text.Trim)
            Dim IN4 As Decimal = CDbl(TextBox29.Text.Trim)
            Dim AA1 As Decimal = IN1 + IN2 + IN3 + IN4
            Label91.Text = AA1
            Label92.Text = Val(Label91.Text) - Val(CDbl(Label13.Text))
            TextBox5.Text = Val(Label91.Text)
            Label20.Text = Val(Label92.Text)
        Catch ex As Exception

        End Try
    End Sub
End Class
