' Handles order-type and order-source choices on a point-of-sale form. Each mode button shows a
' beep and sets ButtonX1 to a table, family, singles, take-away, delivery, phone or app label, in
' Arabic or English depending on close_lan. ButtonX5 reloads a table's saved lines from drarador47
' into DataGridView1. For app orders, the expected sequence is ButtonX12, then app_name builds the
' app buttons, then ClickButton7 shows the picked app, then Label57/41/51 set the payment method,
' and finally ButtonX13 confirms; Label59 cancels. The opeen_table flags and the query fields
' (strSQL5, data_set5, kk5 and so on) live outside these methods and are overwritten by whichever
' method runs last.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports System
Imports System.Drawing
Imports System.Management
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing.BufferedGraphics
Imports System.Drawing.BufferedGraphicsManager
Imports System.Drawing.Text
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the fractional part of Label13's number into TextBox2, measured as the distance above
    ''' the floor of the number.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click

        Try
            ' The label text is converted implicitly to Decimal. Empty or non-numeric text throws,
            ' and the Catch below reports it.
            Dim aa As Decimal = Label13.Text
            ' Convert.ToInt32 rounds to the nearest integer, with ties going to even. It throws
            ' OverflowException outside the Int32 range.
            Dim aaa As New Decimal(Convert.ToInt32(aa))
            ' If rounding went up, one is subtracted so aaa becomes the floor. For 12.75, 13
            ' becomes 12; for 12.25, 12 is kept; for 13.5, 14 becomes 13.
            If aaa - aa > 0 Then
                aaa = aaa - 1
            End If
            ' The result is aa minus floor(aa), always from 0 up to but not including 1. For 12.75
            ' it is 0.75, but for -2.25 the floor is -3, so the result is 0.75 rather than 0.25.
            TextBox2.Text = Convert.ToDouble(Math.Abs(aaa - aa))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4843")
        End Try
    End Sub

    ''' <summary>
    ''' Switches back to table mode for T_name1 and clears the pending-lines grid without loading
    ''' anything. It marks both opeen_table flags "open".
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        Label42.Text = (T_name1)
        DataGridView2.Rows.Clear()

        ' close_lan 1 or 3 gives the Arabic caption and 2 the English one. Any other value leaves
        ' ButtonX1's text as it was, and this pattern repeats in every mode handler below.
        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "طاولة"
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "Table"
        End If
        PanelEx5.Visible = False
        PanelEx4.Controls.Clear()
        opeen_table = "open"
        opeen_table1 = "open"


    End Sub

    ''' <summary>
    ''' Reloads the saved lines of table T_name1 into DataGridView1 and then calls tut.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        Try
            My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
            DataGridView2.Rows.Clear()
            PanelEx5.Visible = False
            PanelEx4.Controls.Clear()
            ' Both flags become "close" before Label35_Click and the query run, so they stay
            ' "close" even if the query later throws.
            opeen_table = "close"
            opeen_table1 = "close"
            Label35_Click(sender, e)
            strSQL49 = "select * from drarador47 where taa24 = @taa24 order by serial asc"
            data_adapter49 = New SqlDataAdapter(strSQL49, CSUD)
            ' A null T_name1 is queried as an empty string. Sorting by serial makes grid row b
            ' hold the b-th line in serial order.
            data_adapter49.SelectCommand.Parameters.AddWithValue("@taa24", If(T_name1, ""))
            data_set49 = New DataSet
            data_adapter49.Fill(data_set49)
            ' kk49 is the last row index and is -1 when the table has no saved lines. In that case
            ' Label42, ButtonX1 and tut are left untouched.
            kk49 = data_set49.Tables(0).Rows.Count - 1
            If kk49 >= 0 Then
                ' Values are written into existing DataGridView1 rows, and no rows are added. With
                ' fewer grid rows than lines, Rows(b) throws, the Catch reports it, and the rows
                ' already written stay filled.
                For b = 0 To kk49
                    data_row49 = data_set49.Tables(0).Rows(b)
                    ' Fields taa02 to taa21 go in sequence to columns whose numbers are not in
                    ' order. Changing either side means re-checking the whole list.
                    Me.DataGridView1.Rows(b).Cells("Column1").Value = data_row49("taa02")
                    Me.DataGridView1.Rows(b).Cells("Column2").Value = data_row49("taa03")
                    Me.DataGridView1.Rows(b).Cells("Column15").Value = data_row49("taa04")
                    Me.DataGridView1.Rows(b).Cells("Column3").Value = data_row49("taa05")
                    Me.DataGridView1.Rows(b).Cells("Column4").Value = data_row49("taa06")
                    Me.DataGridView1.Rows(b).Cells("Column19").Value = data_row49("taa07")
                    Me.DataGridView1.Rows(b).Cells("Column7").Value = data_row49("taa08")
                    Me.DataGridView1.Rows(b).Cells("Column8").Value = data_row49("taa09")
                    Me.DataGridView1.Rows(b).Cells("Column9").Value = data_row49("taa10")
                    Me.DataGridView1.Rows(b).Cells("Column10").Value = data_row49("taa11")
                    Me.DataGridView1.Rows(b).Cells("Column16").Value = data_row49("taa12")
                    Me.DataGridView1.Rows(b).Cells("Column18").Value = data_row49("taa13")
                    Me.DataGridView1.Rows(b).Cells("Column17").Value = data_row49("taa14")
                    Me.DataGridView1.Rows(b).Cells("Column5").Value = data_row49("taa15")
                    Me.DataGridView1.Rows(b).Cells("Column6").Value = data_row49("taa16")
                    Me.DataGridView1.Rows(b).Cells("Column11").Value = data_row49("taa17")
                    Me.DataGridView1.Rows(b).Cells("Column14").Value = data_row49("taa18")
                    Me.DataGridView1.Rows(b).Cells("Column20").Value = data_row49("taa19")
                    Me.DataGridView1.Rows(b).Cells("Column22").Value = data_row49("taa20")
                    Me.DataGridView1.Rows(b).Cells("Column23").Value = data_row49("taa21")
                Next
                Label42.Text = (T_name1)
                If close_lan = "1" Or close_lan = "3" Then
                    ButtonX1.Text = "طاولة"
                ElseIf close_lan = "2" Then
                    ButtonX1.Text = "Table"
                End If
                ' tut is reached only after at least one line has been copied into the grid.
                tut()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5004")
        End Try
    End Sub

    ''' <summary>
    ''' Family-section mode shows ButtonX2 and Label42, as table mode does. Unlike the modes below,
    ''' it leaves Label64's text as it was.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "محلي عوائل"
            ButtonX2.Visible = True
            Label42.Visible = True
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "Family section"
            ButtonX2.Visible = True
            Label42.Visible = True
        End If
        Label64.Visible = False
        PanelEx6.Visible = False
        PanelEx6.Visible = False
    End Sub



    ''' <summary>
    ''' Singles-section mode shows ButtonX2 and Label42 and clears and hides the app label Label64.
    ''' </summary>
    Private Sub ButtonX9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX9.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "محلي افراد"
            ButtonX2.Visible = True
            Label42.Visible = True
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "Singles section"
            ButtonX2.Visible = True
            Label42.Visible = True
        End If
        Label64.Text = ""
        Label64.Visible = False
        PanelEx6.Visible = False
    End Sub

    ''' <summary>
    ''' Table mode; apart from ButtonX4, it is the only mode handler that sets both opeen_table
    ''' flags to "open".
    ''' </summary>
    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "طاولة"
            ButtonX2.Visible = True
            Label42.Visible = True
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "Table"
            ButtonX2.Visible = True
            Label42.Visible = True
        End If
        Label64.Text = ""
        Label64.Visible = False
        PanelEx6.Visible = False
        opeen_table = "open"
        opeen_table1 = "open"

    End Sub

    ''' <summary>
    ''' Take-away mode hides ButtonX2 and Label42, as the delivery and phone handlers do.
    ''' </summary>
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "سفري"
            ButtonX2.Visible = False
            Label42.Visible = False
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "Take away"
            ButtonX2.Visible = False
            Label42.Visible = False
        End If
        Label64.Text = ""
        Label64.Visible = False
        PanelEx6.Visible = False
    End Sub

    Private Sub ButtonX10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX10.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "توصيل"
            ButtonX2.Visible = False
            Label42.Visible = False
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "Delivery"
            ButtonX2.Visible = False
            Label42.Visible = False
        End If
        Label64.Text = ""
        Label64.Visible = False
        PanelEx6.Visible = False
    End Sub

    Private Sub ButtonX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX11.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "هاتف"
            ButtonX2.Visible = False
            Label42.Visible = False
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "Phone"
            ButtonX2.Visible = False
            Label42.Visible = False
        End If
        Label64.Text = ""
        Label64.Visible = False
        PanelEx6.Visible = False
    End Sub

    ''' <summary>
    ''' App mode hides the table controls, brings Label64 forward, and then builds the app picker
    ''' through app_name.
    ''' </summary>
    Private Sub ButtonX12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX12.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        If close_lan = "1" Or close_lan = "3" Then
            ButtonX1.Text = "تطبيقات"
            ButtonX2.Visible = False
            Label42.Visible = False
        ElseIf close_lan = "2" Then
            ButtonX1.Text = "App"
            ButtonX2.Visible = False
            Label42.Visible = False
        End If

        Label64.BringToFront()
        Label64.Visible = True
        PanelEx6.Visible = False
        app_name()


    End Sub


    ''' <summary>
    ''' Cancels the app picker. Clearing Label60 and Label74 makes ButtonX13 refuse to confirm until
    ''' an app and a payment method are picked again. ButtonX1 gets back the text held in bas414.
    ''' </summary>
    Private Sub Label59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label59.Click
        PanelEx8.Visible = False
        Label60.Text = ""
        Label63.Text = ""
        Label65.Text = ""
        Label67.Text = ""
        Label66.Text = ""
        Label74.Text = ""
        ButtonX1.Text = bas414
    End Sub
    ''' <summary>
    ''' Rebuilds PanelEx7 with one button per libraa24 row, ordered by taa01, and opens PanelEx8
    ''' when there is at least one. Each button's Click goes to ClickButton7.
    ''' </summary>
    Sub app_name()
        Try
            Label60.Text = ""
            Label63.Text = ""
            Label65.Text = ""
            Label67.Text = ""
            Label66.Text = ""
            Label74.Text = ""
            PanelEx7.Controls.Clear()
            strSQL5 = "select * from libraa24 order by taa01"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1

            If kk5 >= 0 Then
                ' Layout state: xb and yb are the current button's position, xxb is the next x on
                ' the row, emp_X is the width left on the row, and row_b is the 1-based row
                ' number.
                xb = 0
                yb = 0
                pw = PanelEx7.Width
                th = bas149
                ' The array holds kk5 + 1 entries, one per returned row.
                Dim sr(kk5) As Button

                For i = 0 To kk5
                    sr(i) = New Button
                Next
                emp_X = pw
                For b = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(b)
                    sr(b).Width = bas147
                    sr(b).Height = bas148
                    ' bas157 = 1 gives Bold and 0 gives Italic. Any other value leaves FontStyle
                    ' at its default, Regular.
                    Dim StyleFont As Drawing.FontStyle
                    If bas157 = 1 Then
                        StyleFont = Drawing.FontStyle.Bold
                    ElseIf bas157 = 0 Then
                        StyleFont = Drawing.FontStyle.Italic
                    End If
                    sr(b).Font = New System.Drawing.Font(bas150, bas151, StyleFont, System.Drawing.GraphicsUnit.Point)
                    sr(b).Text = data_row5("taa02")
                    Dim c_name2 As String = data_row5("taa02")
                    ' A button stays on the current row while the width left is at least one
                    ' button width (bas147). Otherwise it wraps to a new row.
                    If emp_X >= bas147 Then
                        If b = 0 Then
                            row_b = 1
                            yb = th
                            xb = th
                            ' The first button sits at (th, th). The margin, the button and the
                            ' gap after it are taken off the row width. With pw = 300, bas147 = 80
                            ' and th = 10, emp_X becomes 200 and xxb becomes 100.
                            emp_X = emp_X - (th + bas147 + th)
                            xxb = th + bas147 + th
                        Else
                            If row_b = 1 Then
                                yb = th
                            Else
                                ' Row n starts at y = (bas148 + th) × (n − 1) + th. With bas148 =
                                ' 40 and th = 10, row 2 starts at 60.
                                yb = ((bas148 + th) * (row_b - 1)) + th
                            End If
                            xb = xxb
                            xxb = xxb + (bas147 + th)
                            ' Continuing the example, the second button lands at x = 100 with 110
                            ' left, and the third at x = 190 with 20 left. Since 20 < 80, the
                            ' fourth button wraps.
                            emp_X = emp_X - (bas147 + th)


                        End If
                    Else
                        ' A wrap resets the row to full width minus the first button's margins, so
                        ' the next button on the new row goes to xxb.
                        row_b = row_b + 1
                        emp_X = pw
                        emp_X = emp_X - (th + bas147 + th)
                        yb = ((bas148 + th) * (row_b - 1)) + th
                        xb = th
                        xxb = th + bas147 + th
                    End If
                    sr(b).Top = (yb)
                    sr(b).Left = xb
                    ' An empty color2 is replaced with a fixed default and written back, so later
                    ' calls see it too. The string is converted implicitly to Integer for
                    ' FromArgb, and non-numeric text throws.
                    If color2 = "" Then
                        color2 = "16777215"
                    End If
                    sr(b).BackColor = System.Drawing.Color.FromArgb(color2)
                    PanelEx7.Controls.Add(sr(b))
                    AddHandler sr(b).Click, AddressOf ClickButton7
                Next
                ' PanelEx8 is shown only when libraa24 returned at least one row; otherwise it is
                ' hidden.
                PanelEx8.Visible = True
                PanelEx8.BringToFront()
            Else
                PanelEx8.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3060")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the details of the app whose button was clicked and stores its price in price_app.
    ''' </summary>
    Sub ClickButton7(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

            ' ClickButton7 also handles clicks on the form itself. There the sender is not a
            ' Button, so the cast fails and the handler leaves silently, before PanelEx2 is
            ' cleared.
            Try
                Dim btn7 As Button = DirectCast(sender, Button)
                b_name2 = btn7.Text
            Catch

                Exit Sub
            End Try
            PanelEx2.Controls.Clear()
            ' This reuses the same query fields as app_name and overwrites them.
            strSQL5 = "select * from libraa24 where taa02 = @taa02 order by taa02"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@taa02", If(b_name2, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1

            If kk5 >= 0 Then
                ' If several rows share the name, the last returned row supplies the details.
                data_row5 = data_set5.Tables(0).Rows(kk5)
                Label63.Text = data_row5("taa02")
                Label65.Text = data_row5("taa03")
                Label67.Text = data_row5("taa04")
                Label66.Text = data_row5("taa05")
                price_app = data_row5("taa07")
            End If
            ' Label60 is set even when no row matched. The other labels then keep whatever they
            ' held, and ButtonX13 still accepts the name.
            Label60.Text = b_name2

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5189")
        End Try
    End Sub
    ''' <summary>
    ''' Confirms the app order. It needs both an app name in Label60 and a payment method in
    ''' Label74, and otherwise stops with a warning.
    ''' </summary>
    Private Sub ButtonX13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX13.Click
        Try
            My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
            If Label60.Text = "" Then
                MsgBox("الرجاء اختيار اسم التطبيق", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If Label74.Text = "" Then
                MsgBox("الرجاء اختيار طريقة الدفع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            PanelEx8.Visible = False

            Label63.Text = Label60.Text
            ' Cash sets SwitchButton1 off, and network sets it on. Deferred also sets it on but
            ' keeps Label74 visible and sets app_credit to 1. Any other text changes none of
            ' these, although PanelEx8 has already been hidden.
            If Label74.Text = "نقدي" Then
                SwitchButton1.Value = False
                Label74.Visible = False
                app_credit = 0
            ElseIf Label74.Text = "شبكة" Then
                SwitchButton1.Value = True
                Label74.Visible = False
                app_credit = 0
            ElseIf Label74.Text = "آجل" Then
                SwitchButton1.Value = True
                Label74.Visible = True
                Label74.BringToFront()
                app_credit = 1
            End If

            ' Each call's output feeds the next, so the account value passes through Modify_table
            ' three times. The same happens for the commission value below.
            App_Acc = Modify_table(Label65.Text)
            App_Acc = Modify_table(App_Acc)
            App_Acc = Modify_table(App_Acc)

            App_com = Modify_table(Label66.Text)
            App_com = Modify_table(App_com)
            App_com = Modify_table(App_com)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5190")
        End Try
    End Sub
    ''' <summary>
    ''' Labels 57, 41 and 51 work as a radio group: the clicked one sets the payment text in Label74
    ''' and gets the raised border, and the other two lose theirs.
    ''' </summary>
    Private Sub Label57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label57.Click
        Label74.Text = "نقدي"
        Label57.BorderStyle = BorderStyle.Fixed3D
        Label41.BorderStyle = BorderStyle.None
        Label51.BorderStyle = BorderStyle.None
    End Sub

    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click
        Label74.Text = "شبكة"
        Label57.BorderStyle = BorderStyle.None
        Label41.BorderStyle = BorderStyle.Fixed3D
        Label51.BorderStyle = BorderStyle.None
    End Sub

    Private Sub Label51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label51.Click
        Label74.Text = "آجل"
        Label57.BorderStyle = BorderStyle.None
        Label41.BorderStyle = BorderStyle.None
        Label51.BorderStyle = BorderStyle.Fixed3D
    End Sub
    ''' <summary>
    ''' Clears the pending-lines grid like ButtonX4 does, but leaves Label42, ButtonX1 and the
    ''' opeen_table flags unchanged.
    ''' </summary>
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
        DataGridView2.Rows.Clear()
        PanelEx5.Visible = False
        PanelEx4.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Returns "1" if table t1 has at least one saved line in drarador47, otherwise "0". A database
    ''' error also returns "0", after the message, so a failure looks the same as an empty table. A
    ''' null name is looked up as an empty string.
    ''' </summary>
    Function ch_emp(ByVal t1 As String, ByVal t2 As String)
        Try
            ' top 1 is enough because only the presence of a row matters, so the ordering has no
            ' effect on the result.
            strSQL6 = "select top 1 * from drarador47 where taa24 = @taa24 order by taa01 asc"
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@taa24", If(t1, ""))
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1
            If kk6 >= 0 Then
                Return "1"
            Else
                Return "0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4979")
            Return "0"
        End Try
    End Function

End Class
