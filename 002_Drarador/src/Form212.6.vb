' Manages one user account on a form: it resets the form for a new entry, lets the user pick a
' linked treetable account through TextBox4 and a pop-up ListBox2, and saves or updates the user
' after checking the name and password. The shared field ser picks the path: the reset button sets
' it to "0" for insert, and the save button reads it to choose between save() and updatee().
' TextBox4's TextChanged and Leave handlers work with the ListBox2 handlers: typing filters the
' list, and choosing an entry copies its acom value back, which then matches exactly one row and
' stops further filtering. On update, a rename is carried into basics and basics1 by two helpers,
' each of which opens its own connection.
Imports JbsaPrintDataGridView
Partial Public Class Form212
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to a blank new-user state and sets ser to "0", so the next save is treated
    ''' as an insert.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        DateTimePicker1.Value = new_date
        ' date1 keeps the picked date as text in yyyy/MM/dd form, and Label5 shows that same
        ' string.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

        Label5.Text = date1

        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox5.Text = ""
        CheckBox157.Checked = False
        ComboBox1.Text = ""
        If ComboBox2.Items.Count > 0 Then ComboBox2.Text = ComboBox2.Items(0)

        RadioButton3.Checked = True

        ' Setting Checked to False raises CheckedChanged only if the box was True, so each handler
        ' is called directly to reset its dependent controls either way.
        CheckBox131.Checked = False
        CheckBox131_CheckedChanged(sender, e)

        RadioButton6.Checked = True

        CheckBox130.Checked = False
        CheckBox130_CheckedChanged(sender, e)

        RadioButton8.Checked = True

        CheckBox129.Checked = False
        CheckBox129_CheckedChanged(sender, e)

        RadioButton10.Checked = True

        CheckBox250.Checked = False
        CheckBox250_CheckedChanged(sender, e)

        RadioButton12.Checked = True

        CheckBox132.Checked = False
        CheckBox132_CheckedChanged(sender, e)
        RadioButton1.Checked = True

        RadioButton14.Checked = True

        CheckBox128.Checked = False
        CheckBox128_CheckedChanged(sender, e)


        RadioButton27.Checked = True


        RadioButton22.Checked = True
        RadioButton20.Checked = True
        RadioButton24.Checked = True
        RadioButton26.Checked = True
        RadioButton26.Checked = True

        CheckBox133.Checked = False
        CheckBox133_CheckedChanged(sender, e)
        RadioButton18.Checked = True
        CheckBox302.Checked = False
        CheckBox302_CheckedChanged(sender, e)


        DomainUpDown1.Text = "1"
        now_user = ""
        ' ser "0" sends ToolStripButton2_Click down the insert path.
        ser = "0"


        CheckBox99.Checked = False
        CheckBox110.Checked = False


        ComboBox4.Text = "نشط"


        load_view()


        SuperTabControl1.SelectedTab = SuperTabItem1

        TextBox1.Select()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so this runs whenever RadioButton1's
    ''' state changes in either direction.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TextBox4.Text = ""
        TextBox4.Enabled = False
        Label17.Enabled = False
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TextBox4.Enabled = True
        Label17.Enabled = True
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        Try

            ' When TextBox4 already has text, the same filter as typing is reused instead of
            ' listing every account.
            If TextBox4.Text.Trim() <> "" Then
                TextBox4_TextChanged(sender, e)

            Else

                ListBox2.Items.Clear()

                ' AND binds tighter than OR, so this selects rows with aend '1' whose cchek is
                ' either '0' or '1'.
                strSQL1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"


                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)

                Dim k = data_set1.Tables(0).Rows.Count - 1

                ListBox2.Items.Clear()

                For i = 0 To k


                    data_row = data_set1.Tables(0).Rows(i)

                    ListBox2.Items.Add(data_row("acom"))


                    ' These lines sit inside the loop, so the list is shown only when at least one
                    ' row came back.
                    ListBox2.Visible = True
                    ListBox2.BringToFront()


                Next

            End If


            TextBox3.Focus()
            TextBox3.SelectionStart = TextBox3.Text.Length
            ' The string "0" is converted implicitly to the Integer 0, which leaves the caret at
            ' the end with nothing selected.
            TextBox3.SelectionLength = "0"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1963")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick

        ' Setting Text raises TextBox4_TextChanged. Because the value is an exact acom, that
        ' handler usually finds one match and returns before it refilters.
        TextBox4.Text = ListBox2.SelectedItem
        ListBox2.Visible = False

    End Sub

    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter

        If ListBox2.Items.Count >= 1 Then
            ' Preselects the first entry, so pressing Enter right away still picks a value.
            ListBox2.SetSelected(0, True)
        End If

    End Sub

    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress

        ' Enter behaves like a double-click and copies the selection into TextBox4.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ListBox2_DoubleClick(sender, e)
        End If

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If


    End Sub

    ''' <summary>
    ''' Clears TextBox4 on leave unless its text matches exactly one acom, or focus is moving into
    ''' the visible list.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Try
            Dim sSQL As String
            Dim ds As New DataSet
            Dim na1 As String = TextBox4.Text.Trim

            sSQL = "select * from treetable where acom = @acom"

            Dim daa3 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sSQL, CSUD)
            daa3.SelectCommand.Parameters.AddWithValue("@acom", na1)
            ds = New DataSet
            daa3.Fill(ds)

            Dim kk As Integer

            kk = ds.Tables(0).Rows.Count - 1

            ' kk is Rows.Count - 1. One match gives 0 and keeps the text, no match gives -1, and
            ' two matches give 1. In both of the last cases the text is cleared.
            If kk = "0" Or ListBox2.Visible = True Then
                Exit Sub
            End If

            TextBox4.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1967")
        End Try
    End Sub

    ''' <summary>
    ''' Refilters ListBox2 on each change, matching the typed text anywhere inside acom.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try

            Dim sSQL As String
            Dim ds As New DataSet
            Dim na1 As String = TextBox4.Text.Trim
            Dim kk As Integer
            Dim dataRow As DataRow

            sSQL = "select * from treetable where acom = @acom"
            Dim daa3 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sSQL, CSUD)
            daa3.SelectCommand.Parameters.AddWithValue("@acom", na1)
            ds = New DataSet
            daa3.Fill(ds)
            kk = ds.Tables(0).Rows.Count - 1

            ' An exact, unique acom match stops here, so a value chosen from the list is not
            ' searched again.
            If kk = "0" Then
                Exit Sub
            End If

            ListBox2.Items.Clear()

            If na1 <> "" Then
                ' Same precedence as in Label17_Click. The pattern %text% matches anywhere, so
                ' typing 12 finds A120.
                sSQL = "select * from treetable where acom like @pattern AND aend = '1' AND cchek = '0' OR acom like @pattern AND aend = '1' AND cchek = '1' order by aname asc"

                daa3 = New SqlClient.SqlDataAdapter(sSQL, CSUD)
                daa3.SelectCommand.Parameters.AddWithValue("@pattern", "%" & na1 & "%")
                ds = New DataSet
                daa3.Fill(ds)
                kk = ds.Tables(0).Rows.Count - 1

                ' With no candidates, focus moves on to TextBox3 and the list is hidden.
                If kk < 0 Then
                    TextBox3.Focus()
                    TextBox3.SelectionStart = TextBox3.Text.Length
                    TextBox3.SelectionLength = "0"

                    ListBox2.Visible = False

                ElseIf kk = "0" Then
                    dataRow = ds.Tables(0).Rows(kk)
                    ListBox2.Items.Add(dataRow("acom"))

                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                ElseIf kk > "0" Then


                    For nm = 0 To kk
                        dataRow = ds.Tables(0).Rows(nm)
                        ListBox2.Items.Add(dataRow("acom"))

                    Next

                    ListBox2.Visible = True
                    ListBox2.BringToFront()


                End If
            Else
                ListBox2.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1962")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the form, then inserts a new user or updates the one identified by ser, and
    ''' finally reloads the view.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            Dim sSQL As String
            Dim ds As New DataSet


            If TextBox1.Text.Trim() = "" Then
                MsgBox("الرجاء ادخال اسم مستخدم", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox1.Select()
                TextBox1.Focus()
                Exit Sub
            End If

            If TextBox2.Text.Trim() = "" Then
                MsgBox("الرجاء ادخال اسم كلمة سر", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox2.Select()
                TextBox2.Focus()
                Exit Sub
            End If

            ' TextBox3 must repeat the password in TextBox2. Both are compared after trimming.
            If TextBox2.Text.Trim() <> TextBox3.Text.Trim() Then
                MsgBox("الرجاء التحقق من كلمة السر", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox2.Select()
                TextBox2.Focus()
                Exit Sub
            End If

            Dim na1 As String = TextBox4.Text.Trim

            sSQL = "select * from treetable where acom = @acom"

            Dim daa3 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sSQL, CSUD)
            daa3.SelectCommand.Parameters.AddWithValue("@acom", na1)
            ds = New DataSet
            daa3.Fill(ds)

            Dim kk2 As Integer

            kk2 = ds.Tables(0).Rows.Count - 1

            ' The linked account is kept only if exactly one treetable row has that acom. Zero
            ' matches or duplicates clear it before saving.
            If kk2 <> "0" Then
                TextBox4.Text = ""
            End If


            ' A value other than "0" is compared below against each row's serial, so it identifies
            ' the record being edited.
            If ser = "0" Then

                nm1 = TextBox1.Text.Trim

                strSQL = "select * from user_gaid where uname = @uname"

                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@uname", nm1)
                data_set = New DataSet()
                data_adapter.Fill(data_set)

                kk = data_set.Tables(0).Rows.Count - 1

                ' Any row (kk >= 0) means another user already has this name, so the insert is
                ' refused.
                If kk >= "0" Then

                    MsgBox("الرجاء تغيير اسم المستخدم لأنه مستخدم", 10, "تنبيه")


                    TextBox1.Select()
                    TextBox1.Focus()
                    TextBox1.SelectAll()

                    Exit Sub

                Else
                    save()
                End If


            ElseIf ser <> 0 Then

                nm1 = TextBox1.Text.Trim

                strSQL = "select * from user_gaid where uname = @uname"

                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@uname", nm1)
                data_set = New DataSet()
                data_adapter.Fill(data_set)

                kk = data_set.Tables(0).Rows.Count - 1


                If kk >= "0" Then


                    ' A row whose serial differs from ser means the name belongs to another user
                    ' and the save stops. A row with ser's own serial means the name is unchanged,
                    ' so the update goes ahead.
                    For k = 0 To kk

                        data_row = data_set.Tables(0).Rows(k)

                        If ser <> data_row("serial") Then

                            MsgBox("الرجاء تغيير اسم المستخدم لأنه مستخدم", 10, "تنبيه")


                            TextBox1.Select()
                            TextBox1.Focus()
                            TextBox1.SelectAll()

                            Exit Sub

                        End If

                        ' This runs once for each row that passes the check.
                        updatee()
                        ' Rows in basics whose uname equals nmv get the new name. update_record4
                        ' does the same in basics1.
                        update_record6("basics", "uname", TextBox1.Text.Trim, "uname", nmv)
                        update_record4("basics1", TextBox1.Text.Trim, nmv)
                    Next




                Else
                    ' No user has this name, so the name is being changed to an unused one and the
                    ' update runs directly.
                    updatee()
                    update_record6("basics", "uname", TextBox1.Text.Trim, "uname", nmv)
                    update_record4("basics1", TextBox1.Text.Trim, nmv)

                End If

            End If

            ' Reached only when no check exited early and no exception was raised.
            MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
            load_view()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1936")
        End Try
    End Sub
    ''' <summary>
    ''' Runs "update table set column = value where column = key" on a new connection that is closed
    ''' afterwards.
    ''' </summary>
    Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try

            ' Table and column names cannot be parameters, so they are concatenated into the text.
            ' For example, ("basics", "uname", X, "uname", Y) gives "update basics set uname = @t2
            ' where uname = @t4".
            Dim sSQL As String = "update " + table_name + " set " + t1 + " = @t2 where " + t3 + " = @t4"
            Dim oCmd1 As New SqlClient.SqlCommand(sSQL, oCmd.Connection)
            ' If(t2, "") sends an empty string when the argument is Nothing.
            oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4006")
            ' The rethrow lets the caller's Catch report the error too, and it skips the caller's
            ' success message.
            Throw
        Finally
            ' Finally closes the connection whether the update succeeded or failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Renames uname from t2 to t1 in the given table, using the same connection handling as
    ''' update_record6.
    ''' </summary>
    Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()

            Dim sSQL As String = "update " + table_name + " set uname = @t1 where uname = @t2"
            Dim oCmd1 As New SqlClient.SqlCommand(sSQL, oCmd.Connection)
            oCmd1.Parameters.AddWithValue("@t1", If(t1, ""))
            oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4599")
            ' As in update_record6, the error is shown here and then passed on to the caller.
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


End Class
