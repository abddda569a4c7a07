' Edits company details (name, tax number, commercial register number, city, district, street and
' some option flags) and saves them to the basics2 table, either to every row or only to the row
' of the user chosen in ListBox2. The values live in bas fields that are not declared in this
' class. On load the form fills its controls from those fields, then lists users from user_gaid,
' and selecting a user reloads the controls from that user's basics2 row. Each change handler
' copies its control back into the matching bas field, so the save buttons send those fields
' through Update_record01 or Update_record02. Exceptions from either helper reach the button's
' Catch, which shows the error instead of the success notice.
Imports System.Data.SqlClient

Public Class Form246
    ''' <summary>
    ''' Saves to every basics2 row. The six required boxes are checked again here because each
    ''' TextChanged handler enables ButtonX2 as soon as its own box is non-blank, even while another
    ''' required box is still empty.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Try

            Dim mynoti As String
            mynoti = "هل تريد حفظ البيانات لجميع المستدمين "
            ' Only OK continues. Cancel, or closing the dialog, returns before any check or write.
            If MessageBox.Show(mynoti, "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If

            If TextBox1.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال اسم الشركة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox2.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال الرقم الضريبي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox8.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال رقم السجل التجاري", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox3.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال اسم المدينة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox4.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ ادخال كتابة اسم الحي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox5.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ ادخال كتابة اسم الشارع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' The bas fields are set again from the trimmed boxes because the TextChanged handlers
            ' skip blank text and could leave older values in them.
            bas740 = TextBox1.Text.Trim
            bas741 = TextBox2.Text.Trim
            bas787 = TextBox8.Text.Trim

            bas742 = TextBox3.Text.Trim
            bas743 = TextBox4.Text.Trim
            bas744 = TextBox5.Text.Trim
            ' The combined address joins city, district and street with " - ". For example, X, Y
            ' and Z give "X - Y - Z". It is rebuilt here so it matches the boxes that were just
            ' checked.
            bas745 = bas742 + " - " + bas743 + " - " + bas744
            ' bas746, bas761 to bas764 and bas774 are not read from controls here. They carry
            ' whatever the TextBox6, check box, radio button and TextBox7 handlers last stored.
            Call Update_record01("basics2", "bas740", bas740, "bas741", bas741, "bas742", bas742, "bas743", bas743, "bas744", bas744, "bas745", bas745, "bas746", bas746, "bas761", bas761, "bas762", bas762, "bas763", bas763, "bas764", bas764, "bas774", bas774, "bas787", bas787)
            MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ' The form closes only after the update returns. An exception skips both the notice
            ' and Close.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5348")
        End Try


    End Sub
    ''' <summary>
    ''' Same flow as ButtonX2, but limited to the user selected in ListBox2. If nothing is selected,
    ''' SelectedItem is Nothing and the ToString call throws before any check runs; the Catch below
    ''' reports it.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Try
            Dim mynoti As String
            mynoti = "هل تريد حفظ البيانات للمستخدم للحالي فقط "
            If MessageBox.Show(mynoti, "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If
            Dim unamee As String
            unamee = ListBox2.SelectedItem.ToString.Trim

            If TextBox1.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال اسم الشركة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox2.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال الرقم الضريبي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox8.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال رقم السجل التجاري", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox3.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال اسم المدينة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox4.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال اسم الحي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox5.Text.Trim = "" Then
                MsgBox("عذراً لا يمكن اتمام الحفظ بدون ادخال اسم الشارع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            bas740 = TextBox1.Text.Trim
            bas741 = TextBox2.Text.Trim
            bas787 = TextBox8.Text.Trim

            bas742 = TextBox3.Text.Trim
            bas743 = TextBox4.Text.Trim
            bas744 = TextBox5.Text.Trim
            bas745 = bas742 + " - " + bas743 + " - " + bas744
            ' Same column list as the save for all users, but only rows whose uname matches the
            ' selected user change. If that user has no basics2 row, nothing is saved and
            ' Update_record02 throws, so no success is reported.
            Call Update_record02("basics2", unamee, "bas740", bas740, "bas741", bas741, "bas742", bas742, "bas743", bas743, "bas744", bas744, "bas745", bas745, "bas746", bas746, "bas761", bas761, "bas762", bas762, "bas763", bas763, "bas764", bas764, "bas774", bas774, "bas787", bas787)
            MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5348")
        End Try
    End Sub


    Sub Update_record01(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        'تعديل السجلات

        oCmd = New SqlCommand
        ' oCmd is a field not declared in this class and only carries the new connection. The
        ' statement itself runs through cmd, which shares that connection.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "update " & table_name & " set " & t1 & " = @p0, " & t3 & " = @p1, " & t5 & " = @p2, " & t7 & " = @p3, " & t9 & " = @p4, " & t11 & " = @p5, " & t13 & " = @p6, " & t15 & " = @p7, " & t17 & " = @p8, " & t19 & " = @p9, " & t21 & " = @p10, " & t23 & " = @p11, " & t25 & " = @p12 "
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        ' Array order must follow the SET list, since index k becomes @pk. Reordering either side
        ' would pair values with the wrong columns.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26}
        For k As Integer = 0 To values.Length - 1
            ' A Nothing value is sent as an empty string, so the column is set to '' rather than
            ' left unbound.
            cmd.Parameters.AddWithValue("@p" & k, If(values(k), ""))
        Next
        ' Finally closes the connection even when Open or ExecuteNonQuery fails. The exception
        ' still propagates to the button handler's Catch.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Same statement as Update_record01 plus a uname filter. tt1 is the user name, and t1 to t26
    ''' are the same column and value pairs.
    ''' </summary>
    Sub Update_record02(ByVal table_name As String, ByVal tt1 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        'تعديل السجلات

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "update " & table_name & " set " & t1 & " = @p0, " & t3 & " = @p1, " & t5 & " = @p2, " & t7 & " = @p3, " & t9 & " = @p4, " & t11 & " = @p5, " & t13 & " = @p6, " & t15 & " = @p7, " & t17 & " = @p8, " & t19 & " = @p9, " & t21 & " = @p10, " & t23 & " = @p11, " & t25 & " = @p12 where uname = @uname "
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26}
        For k As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & k, If(values(k), ""))
        Next
        cmd.Parameters.AddWithValue("@uname", If(tt1, ""))
        ' n starts at -1, so the zero-row check below trips only on an actual result of 0. If Open
        ' or ExecuteNonQuery throws, control leaves before the check.
        Dim n As Integer = -1
        Try
            oCmd.Connection.Open()
            n = cmd.ExecuteNonQuery()
        Finally
            oCmd.Connection.Close()
        End Try
        ' ExecuteNonQuery returns the number of affected rows. Several rows sharing the uname are
        ' all updated and all count toward n.
        If n = 0 Then
            Throw New Exception("لا يوجد سجل لهذا المستخدم، لم يتم الحفظ")
        End If
    End Sub

    ''' <summary>
    ''' Fills the controls from the bas fields, then loads the user list. Selecting the first user
    ''' at the end raises ListBox2_SelectedIndexChanged, which may replace these values with that
    ''' user's stored row. Setting each Text or Checked here also raises the matching change
    ''' handler, which writes the value back into its bas field.
    ''' </summary>
    Private Sub Form246_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TextBox1.Text = bas740
            TextBox2.Text = bas741
            TextBox8.Text = bas787
            TextBox3.Text = bas742
            TextBox4.Text = bas743
            TextBox5.Text = bas744
            TextBox6.Text = bas746


            ' Val turns the stored flag into a number, so "1" checks the box and anything else,
            ' including blank, clears it.
            If Val(bas761) = 1 Then
                CheckBox45.Checked = True
            Else
                CheckBox45.Checked = False
            End If
            If Val(bas762) = 1 Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            ' Val returns a Double that is compared against "0", "1" and "2". RadioButton3,
            ' RadioButton2 and RadioButton1 stand for 0, 1 and 2. For any other value no button is
            ' changed, so the buttons keep their current state.
            If Val(bas764) = "0" Then
                RadioButton3.Checked = True
            ElseIf Val(bas764) = "1" Then
                RadioButton2.Checked = True
            ElseIf Val(bas764) = "2" Then
                RadioButton1.Checked = True
            End If
            ' A zero, negative or non-numeric bas774 falls back to 50. For example, blank gives
            ' Val 0 and so 50. The default is written into bas774 itself, not only shown.
            If Val(bas774) <= 0 Then
                bas774 = 50
            End If
            TextBox7.Text = Val(bas774)
            If Val(bas763) = 1 Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If

            ListBox2.Items.Clear()
            ' The list entries are the uname values that the basics2 lookup and the per-user save
            ' match against.
            strSQL2 = ("select * from user_gaid order by uname")
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' When user_gaid is empty, kk2 is -1 and the loop does not run.
            For i = "0" To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row2("uname"))
            Next
            ' This needs at least one user. With an empty list, SetSelected raises an exception
            ' that the Catch below reports, after the bas values are already shown.
            ListBox2.SetSelected(0, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5349")
        End Try
    End Sub

    ''' <summary>
    ''' Shared pattern for the required boxes. Non-blank text is stored in its bas field, ButtonX2
    ''' is enabled and the box's label is hidden. Blank text disables ButtonX2 and shows the label,
    ''' but leaves the bas field at its previous value.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Trim <> "" Then
            bas740 = TextBox1.Text.Trim
            ButtonX2.Enabled = True
            Label13.Visible = False
        Else
            ButtonX2.Enabled = False
            Label13.Visible = True
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text.Trim <> "" Then
            bas741 = TextBox2.Text.Trim
            ButtonX2.Enabled = True
            Label9.Visible = False
        Else
            ButtonX2.Enabled = False
            Label9.Visible = True
        End If
    End Sub


    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        If TextBox8.Text.Trim <> "" Then
            bas787 = TextBox8.Text.Trim
            ButtonX2.Enabled = True
            Label18.Visible = False
        Else
            ButtonX2.Enabled = False
            Label18.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Besides storing the city, refreshes the combined address in Label14. The other two parts
    ''' come from the bas fields, so a part whose box was blanked still shows its last non-blank
    ''' value.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text.Trim <> "" Then
            bas742 = TextBox3.Text.Trim
            bas745 = bas742 + " - " + bas743 + " - " + bas744
            Label14.Text = bas745
            ButtonX2.Enabled = True
            Label10.Visible = False
        Else
            ButtonX2.Enabled = False
            Label10.Visible = True
        End If
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        If TextBox4.Text.Trim <> "" Then
            bas743 = TextBox4.Text.Trim
            bas745 = bas742 + " - " + bas743 + " - " + bas744
            Label14.Text = bas745
            ButtonX2.Enabled = True
            Label11.Visible = False
        Else
            ButtonX2.Enabled = False
            Label11.Visible = True
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        If TextBox5.Text.Trim <> "" Then
            bas744 = TextBox5.Text.Trim
            bas745 = bas742 + " - " + bas743 + " - " + bas744
            Label14.Text = bas745
            ButtonX2.Enabled = True
            Label12.Visible = False
        Else
            ButtonX2.Enabled = False
            Label12.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' TextBox6 is not checked on save, so its text is stored even when blank.
    ''' </summary>
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        bas746 = TextBox6.Text.Trim
    End Sub

    ''' <summary>
    ''' Check boxes store 1 or 0, matching the Val(...) = 1 test used when loading.
    ''' </summary>
    Private Sub CheckBox45_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox45.CheckedChanged
        If CheckBox45.Checked Then
            bas761 = 1
        Else
            bas761 = 0
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            bas762 = 1
        Else
            bas762 = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected user's basics2 row into the controls. Because each control's change
    ''' handler copies into the bas fields, those fields then hold this user's values, and a later
    ''' save sends them. A cleared selection makes SelectedItem Nothing, and the Catch reports it.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        Try
            Dim unamee As String
            unamee = ListBox2.SelectedItem.ToString.Trim


            strSQL3 = "select * from basics2 where uname = @uname "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            ' The user name is bound as a parameter, so the query text stays fixed.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", unamee)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' kk3 is the last row index, or -1 when the user has no row. If one uname has several
            ' rows, the last row returned is the one shown.
            If kk3 >= "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                TextBox1.Text = data_row3("bas740")
                TextBox2.Text = data_row3("bas741")
                TextBox8.Text = data_row3("bas787")

                TextBox3.Text = data_row3("bas742")
                TextBox4.Text = data_row3("bas743")
                TextBox5.Text = data_row3("bas744")
                Label14.Text = data_row3("bas745")
                TextBox6.Text = data_row3("bas746")
                If Val(data_row3("bas761")) = 1 Then
                    CheckBox45.Checked = True
                Else
                    CheckBox45.Checked = False
                End If
                If Val(data_row3("bas762")) = 1 Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If
                If Val(data_row3("bas764")) = "0" Then
                    RadioButton3.Checked = True
                ElseIf Val(data_row3("bas764")) = "1" Then
                    RadioButton2.Checked = True
                ElseIf Val(data_row3("bas764")) = "2" Then
                    RadioButton1.Checked = True
                End If
                ' Same 50 fallback as on load, applied to the display. bas774 picks it up through
                ' TextBox7_TextChanged.
                TextBox7.Text = If(Val(data_row3("bas774")) > 0, Val(data_row3("bas774")), 50)
                If Val(data_row3("bas763")) = 1 Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If
            Else
                ' With no row for this user, the controls are refilled from the bas fields. Those
                ' fields follow what the controls last showed, so this keeps the previous display
                ' rather than the load-time values. Label14 and TextBox7 are left unchanged.
                TextBox1.Text = bas740
                TextBox2.Text = bas741
                TextBox8.Text = bas787
                TextBox3.Text = bas742
                TextBox4.Text = bas743
                TextBox5.Text = bas744
                TextBox6.Text = bas746
                If Val(bas761) = 1 Then
                    CheckBox45.Checked = True
                Else
                    CheckBox45.Checked = False
                End If
                If Val(bas762) = 1 Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If

                If Val(bas764) = "0" Then
                    RadioButton3.Checked = True
                ElseIf Val(bas764) = "1" Then
                    RadioButton2.Checked = True
                ElseIf Val(bas764) = "2" Then
                    RadioButton1.Checked = True
                End If
                If Val(bas763) = 1 Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5416")
        End Try
    End Sub


    ''' <summary>
    ''' bas763 is sent by both saves even though neither save handler reads CheckBox2 directly.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            bas763 = 1
        Else
            bas763 = 0
        End If
    End Sub

    ''' <summary>
    ''' All three radio handlers test every button rather than the sender. bas764 therefore becomes
    ''' "0", "1" or "2" for RadioButton3, RadioButton2 or RadioButton1, whichever button raised the
    ''' event. If none is checked, bas764 keeps its value.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            bas764 = "0"
        ElseIf RadioButton2.Checked Then
            bas764 = "1"
        ElseIf RadioButton1.Checked Then
            bas764 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Same mapping as RadioButton3_CheckedChanged, so whichever handler runs last leaves the same
    ''' result.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton3.Checked Then
            bas764 = "0"
        ElseIf RadioButton2.Checked Then
            bas764 = "1"
        ElseIf RadioButton1.Checked Then
            bas764 = "2"
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton3.Checked Then
            bas764 = "0"
        ElseIf RadioButton2.Checked Then
            bas764 = "1"
        ElseIf RadioButton1.Checked Then
            bas764 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number, so "75" stores 75, "12x" stores 12, and blank or plain text
    ''' stores 0. The 50 fallback applies only when the form or a user row is loaded, so a 0 typed
    ''' here is saved as 0.
    ''' </summary>
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        bas774 = Val(TextBox7.Text.Trim)
    End Sub
End Class
