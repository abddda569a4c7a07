' Browses, scores, saves and deletes rows of table drarador34, and looks up rows of table
' drarador33 to fill the form's fields. The navigation buttons and the number box work out a taa01
' value and pass it to lod_card. They read the ordered table through the shared fields strSQL4,
' data_adapter4, data_set4, kk4 and data_row4, which the lookup handlers also overwrite. Clickable
' labels write scores into Label20, Label48, Label53 and Label51, and ButtonX2 saves those texts,
' three text boxes and user_name into the row keyed by bba through update_row01. Typing in
' TextBox1 or TextBox3 lists matches in ListView1 or ListView2, and picking one loads that record;
' the dooo1 flag keeps the code's own text changes from starting a new search.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Drawing.Printing
Partial Public Class Form168
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            ' Reloads the whole table ordered by taa01, so Rows(0) is the row with the smallest
            ' taa01 and the record shown is the first one.
            strSQL4 = "select * from drarador34 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 holds the index of the last row, so it is -1 when the table is empty and the
            ' Else branch runs instead of reading Rows(0).
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim x As Integer = data_row4.Item("taa01")
                lod_card(x)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            ' Same query as the first-record button, but it takes Rows(kk4), the row with the
            ' largest taa01. For example, with five rows kk4 is 4 and that last row's taa01 is
            ' loaded.
            strSQL4 = "select * from drarador34 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)

                Dim x As Integer = data_row4.Item("taa01")
                lod_card(x)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Val reads the number in the box and yields 0 for text that is not numeric. Subtracting
        ' one gives the previous key; from 7 it loads card 6. No lower bound is checked here.
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' The five labels Label59 to Label55 set Label20 to a score from 1 to 5. Scores 1 and 2 also
    ''' set Label51 to 1, and scores 4 and 5 set it to -1.
    ''' </summary>
    Private Sub Label59_Click(sender As Object, e As EventArgs) Handles Label59.Click
        Label20.Text = 1
        Label51.Text = 1
    End Sub

    Private Sub Label58_Click(sender As Object, e As EventArgs) Handles Label58.Click
        Label20.Text = 2
        Label51.Text = 1
    End Sub

    Private Sub Label57_Click(sender As Object, e As EventArgs) Handles Label57.Click
        ' Score 3 leaves Label51 at whatever an earlier click put there, so the value saved to
        ' taa45 depends on the click history.
        Label20.Text = 3
    End Sub

    Private Sub Label56_Click(sender As Object, e As EventArgs) Handles Label56.Click
        Label20.Text = 4
        Label51.Text = "-1"
    End Sub

    Private Sub Label55_Click(sender As Object, e As EventArgs) Handles Label55.Click
        Label20.Text = 5
        Label51.Text = "-1"
    End Sub

    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click
        ' Label22 and Label60 to Label63 set the second score, Label48, to 1 to 5; ButtonX2 saves
        ' it to column taa40.
        Label48.Text = 1
    End Sub

    Private Sub Label60_Click(sender As Object, e As EventArgs) Handles Label60.Click
        Label48.Text = 2
    End Sub

    Private Sub Label61_Click(sender As Object, e As EventArgs) Handles Label61.Click
        Label48.Text = 3
    End Sub

    Private Sub Label62_Click(sender As Object, e As EventArgs) Handles Label62.Click
        Label48.Text = 4
    End Sub

    Private Sub Label63_Click(sender As Object, e As EventArgs) Handles Label63.Click
        Label48.Text = 5
    End Sub

    Private Sub Label64_Click(sender As Object, e As EventArgs) Handles Label64.Click
        ' Label64 to Label68 set the third score, Label53, to 1 to 5; ButtonX2 saves it to column
        ' taa42.
        Label53.Text = 1
    End Sub

    Private Sub Label65_Click(sender As Object, e As EventArgs) Handles Label65.Click
        Label53.Text = 2
    End Sub

    Private Sub Label66_Click(sender As Object, e As EventArgs) Handles Label66.Click
        Label53.Text = 3
    End Sub

    Private Sub Label67_Click(sender As Object, e As EventArgs) Handles Label67.Click
        Label53.Text = 4
    End Sub

    Private Sub Label68_Click(sender As Object, e As EventArgs) Handles Label68.Click
        Label53.Text = 5
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Try
            Dim xx As Integer
            ' Asks for confirmation with right-aligned text; any answer other than OK leaves the
            ' row unchanged.
            xx = MessageBox.Show("هل تريد تعديل نتائج التقيم بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                     MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If xx <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' Shows the current user_name on the form; the same name is also written to column
            ' taa46 below.
            Label70.Text = user_name

            ' Arguments after the table name come as the key column and key value (taa01, bba),
            ' then eight column/value pairs. Label texts go in as they are and text box values are
            ' trimmed.
            update_row01("drarador34", "taa01", bba, "taa39", Label20.Text, "taa27", TextBox13.Text.Trim, "taa40", Label48.Text, "taa41", TextBox17.Text.Trim, "taa42", Label53.Text, "taa43", TextBox18.Text.Trim, "taa45", Label51.Text,
                         "taa46", user_name)

            ' Runs only when update_row01 finishes without throwing, because update_row01 rethrows
            ' after its own message box.
            MsgBox("لقد تم حفظ التقيم بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5210")
        End Try
    End Sub
    Sub update_row01(ByVal table_name As String, ByVal t01 As String, ByVal t02 As String, ByVal t1 As String, ByVal t2 As String,
                     ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
                     ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String)
        ' The SqlCommand is kept in the oCmd field only to hold the connection; the statement
        ' itself runs through the local cmd.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            Dim sql As String
            sql = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4," & t5 & " = @t6," &
                t7 & " = @t8," &
                t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16" &
                      " where " & t01 & " = @t02"
            Dim cmd As SqlCommand
            cmd = New SqlCommand(sql, oCmd.Connection)
            ' If(t2, "") sends an empty string instead of Nothing. AddWithValue with a null value
            ' would leave the parameter without a usable value and the command would fail.
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t6", If(t6, ""))
            cmd.Parameters.AddWithValue("@t8", If(t8, ""))
            cmd.Parameters.AddWithValue("@t10", If(t10, ""))
            cmd.Parameters.AddWithValue("@t12", If(t12, ""))
            cmd.Parameters.AddWithValue("@t14", If(t14, ""))
            cmd.Parameters.AddWithValue("@t16", If(t16, ""))
            cmd.Parameters.AddWithValue("@t02", If(t02, ""))
            ' The connection opens only now, after the SQL and parameters are ready, so it stays
            ' open only for the single ExecuteNonQuery.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2937")
            ' Rethrows after showing the message, so the caller's Catch also runs and its success
            ' message is skipped.
            Throw
        Finally
            ' Closes the connection on success and on failure; Close on a connection that never
            ' opened does nothing.
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            ' e_ starts at 0. If the table is empty it stays 0, and the test below can only pass
            ' for a negative typed number.
            Dim e_ As Integer

            strSQL4 = "select * from drarador34 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            If kk4 >= 0 Then
                ' Takes the last row of the taa01 ordering, so e_ is the largest key in the table.
                data_row4 = data_set4.Tables(0).Rows(kk4)
                e_ = Val(data_row4.Item("taa01"))
            End If
            ' Moves forward only while a larger key can exist. With the box at 7 and a largest key
            ' of 10, 10 >= 8 holds and card 8 loads; at 10, 10 >= 11 fails and nothing happens.
            If e_ >= Val(ToolStripTextBox1.Text.Trim) + 1 Then lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' Deleting is allowed only when uc188 is exactly "1"; any other value shows a notice
            ' and stops.
            If uc188 <> "1" Then
                MsgBox("عذرا انت لا تملك صلاحية حذف تقرير دعم فني جديد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            Dim x7 As Integer
            x7 = MessageBox.Show("هل تريد حذف التقرير بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                       MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If x7 <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' Deletes the drarador34 row whose taa01 equals bba, the same key ButtonX2 updates.
            delet_record1("drarador34", "taa01", bba)

            MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Chr(13) is the Enter key. It loads the card whose number is typed, with Val giving 0 for
        ' text that is not numeric.
        If e.KeyChar = Chr(13) Then lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        ' Leaving the box also loads the typed card, so pressing Enter and then moving away loads
        ' it twice.
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try

            ' dooo1 = "1" means the code itself set this text while loading a chosen record. The
            ' flag is reset and the search is skipped, so the list is not reopened.
            If dooo1 = "1" Then dooo1 = "0" : Exit Sub
            Dim loc1 As String
            loc1 = (TextBox1.Text.Trim)
            ListView1.Items.Clear()
            ' Clearing the box hides the list and runs no query.
            If loc1 = "" Then ListView1.Visible = False : Exit Sub
            ' Exact match on both taa06 and the current TextBox3 value: when exactly one row
            ' matches, kk3 is 0 and the typed text already names one record, so no list is needed.
            strSQL3 = "select * from drarador33 where taa06 = @taa06 and taa07 = @taa07"
            Dim cmd3 As New SqlCommand(strSQL3, New SqlConnection(CSUD))
            cmd3.Parameters.AddWithValue("@taa06", loc1)
            cmd3.Parameters.AddWithValue("@taa07", TextBox3.Text.Trim)
            data_adapter3 = New SqlClient.SqlDataAdapter(cmd3)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            ' Only a count of exactly one stops here. With zero or several exact matches the code
            ' goes on to the LIKE search below.
            If kk3 = 0 Then
                ListView1.Visible = False

                Exit Sub
            End If
            ' The typed text is a parameter inside '%' + @loc1 + '%', so it matches taa06 anywhere
            ' in the value, sorted by taa06; TextBox3 is not used as a filter here.
            strSQL3 = "select * from drarador33 where taa06 like '%' + @loc1 + '%' order by taa06"
            cmd3 = New SqlCommand(strSQL3, New SqlConnection(CSUD))
            cmd3.Parameters.AddWithValue("@loc1", loc1)
            data_adapter3 = New SqlClient.SqlDataAdapter(cmd3)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 < 0 Then
                ListView1.Visible = False
            ElseIf kk3 >= 0 Then
                For tty As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(tty)
                    ' Column 0 shows taa06 and subitem 1 shows taa07; the DoubleClick handlers
                    ' read them back in that order.
                    item = ListView1.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))
                Next
                ListView1.Visible = True
                ' Brings the list in front of the controls it overlaps, so the matches are
                ' visible.
                ListView1.BringToFront()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4218")
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors TextBox1_TextChanged with the roles of taa06 and taa07 swapped, filling ListView2
    ''' instead. Both lists keep the column order taa06 then taa07.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try

            ' Shares the dooo1 flag with TextBox1_TextChanged. The DoubleClick handlers set it
            ' again before assigning TextBox3, so this handler also skips its search once.
            If dooo1 = "1" Then dooo1 = "0" : Exit Sub
            Dim loc1, loc2 As String
            loc1 = (TextBox3.Text.Trim)
            loc2 = (TextBox1.Text.Trim)
            ListView2.Items.Clear()
            If loc1 = "" Then ListView2.Visible = False : Exit Sub
            strSQL3 = "select * from drarador33 where taa07 = @taa07 and taa06 = @taa06"
            Dim cmd3 As New SqlCommand(strSQL3, New SqlConnection(CSUD))
            cmd3.Parameters.AddWithValue("@taa07", loc1)
            cmd3.Parameters.AddWithValue("@taa06", loc2)
            data_adapter3 = New SqlClient.SqlDataAdapter(cmd3)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1

            If kk3 = 0 Then
                ListView2.Visible = False

                Exit Sub
            End If
            ' Partial match on taa07 alone, sorted by taa07.
            strSQL3 = "select * from drarador33 where taa07 like '%' + @loc1 + '%' order by taa07"
            cmd3 = New SqlCommand(strSQL3, New SqlConnection(CSUD))
            cmd3.Parameters.AddWithValue("@loc1", loc1)
            data_adapter3 = New SqlClient.SqlDataAdapter(cmd3)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 < 0 Then
                ListView2.Visible = False
            ElseIf kk3 >= 0 Then
                For tty As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(tty)
                    item = ListView2.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4219")
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Chr(27) is Escape. Clearing the text raises TextChanged, which sees an empty string and
        ' hides the list again.
        If e.KeyChar = Chr(27) Then
            If ListView1.Visible = True Then ListView1.Visible = False
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(27) Then
            If ListView2.Visible = True Then ListView2.Visible = False
            TextBox3.Text = ""
        End If
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            Dim loc1, loc2 As String
            ' Several selected items leave loc1 and loc2 holding the last one. With none selected
            ' they stay Nothing and the If(..., "") below sends empty strings, which usually match
            ' no row.
            For Each raw As ListViewItem In ListView1.SelectedItems
                loc1 = raw.SubItems(0).Text.Trim
                loc2 = raw.SubItems(1).Text.Trim
            Next

            ' Ordering by taa27 and then taking Rows(kk3) picks the matching row with the greatest
            ' taa27.
            strSQL3 = "select * from drarador33 where taa06 = @taa06 and taa07 = @taa07 order by taa27"
            Dim cmd3 As New SqlCommand(strSQL3, New SqlConnection(CSUD))
            cmd3.Parameters.AddWithValue("@taa06", If(loc1, ""))
            cmd3.Parameters.AddWithValue("@taa07", If(loc2, ""))
            data_adapter3 = New SqlClient.SqlDataAdapter(cmd3)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The flag is set before each assignment because each TextChanged handler resets
                ' it to "0" as it skips its search.
                dooo1 = "1"
                TextBox1.Text = data_row3.Item("taa06")
                dooo1 = "1"
                TextBox3.Text = data_row3.Item("taa07")
                TextBox2.Text = data_row3.Item("taa09")

                ' Looks up rows with the same taa01 that have taa24 = '1' and, as above, keeps the
                ' one with the greatest taa27. Label34 and Label38 keep their old text when no
                ' such row exists.
                strSQL4 = "select * from drarador33 where taa01 = @taa01 and taa24 = '1' order by taa27"
                Dim cmd4 As New SqlCommand(strSQL4, New SqlConnection(CSUD))
                cmd4.Parameters.AddWithValue("@taa01", data_row3.Item("taa01").ToString())
                data_adapter4 = New SqlClient.SqlDataAdapter(cmd4)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                If kk4 >= 0 Then
                    data_row4 = data_set4.Tables(0).Rows(kk4)
                    Label34.Text = data_row4.Item("taa09")
                    Label38.Text = data_row4.Item("taa06")

                End If
                Label71.Text = data_row3.Item("taa22")
                Label15.Text = data_row3.Item("taa08")
                Label16.Text = data_row3.Item("taa01")
                Label18.Text = data_row3.Item("taa27")
                Label44.Text = data_row3.Item("taa11")

                ' The picker only supplies the current time. Format turns it into yyyy/MM/dd text,
                ' and that text is compared with taa27 as a string, which orders correctly only if
                ' taa27 is stored in the same zero-padded form.
                Dim date4 As New DateTimePicker
                date4.Value = Now
                ' Today's date sorting before the end date counts as an open contract: it is shown
                ' in dark green and the three checkboxes are enabled.
                If Format(date4.Value, "yyyy/MM/dd") < data_row3.Item("taa27") Then
                    Label26.Text = "عقد مفتوح"
                    Label26.ForeColor = Color.DarkGreen
                    Label18.ForeColor = Color.DarkGreen
                    CheckBox4.Enabled = True
                    CheckBox2.Enabled = True
                    CheckBox5.Enabled = True
                Else
                    Label26.Text = "عقد منتهي"
                    Label26.ForeColor = Color.Red
                    Label18.ForeColor = Color.Red
                    CheckBox4.Checked = False
                    CheckBox4.Enabled = False
                    CheckBox2.Checked = False
                    CheckBox2.Enabled = False
                    CheckBox5.Checked = False
                    CheckBox5.Enabled = False
                End If
                ListView1.Items.Clear()
                ListView1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4220")
        End Try
    End Sub

    Private Sub ListView1_Enter(sender As Object, e As EventArgs) Handles ListView1.Enter
        ' Selects the first match when focus enters the list, so pressing Enter right away has an
        ' item to load.
        If ListView1.Items.Count >= 1 Then ListView1.Items(0).Selected = True
    End Sub

    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        ' Enter loads the selected match through the same handler as a double click; Escape hides
        ' the list and returns focus to TextBox1 with its text selected.
        If e.KeyChar = Chr(13) Then ListView1_DoubleClick(sender, e)
        If e.KeyChar = Chr(27) Then ListView1.Visible = False : TextBox1.Focus() : TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Same loading steps as ListView1_DoubleClick, reading from ListView2 and clearing and hiding
    ''' ListView2 at the end.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim loc1, loc2 As String
            For Each raw As ListViewItem In ListView2.SelectedItems
                loc1 = raw.SubItems(0).Text.Trim
                loc2 = raw.SubItems(1).Text.Trim
            Next

            strSQL3 = "select * from drarador33 where taa06 = @taa06 and taa07 = @taa07 order by taa27"
            Dim cmd3 As New SqlCommand(strSQL3, New SqlConnection(CSUD))
            cmd3.Parameters.AddWithValue("@taa06", If(loc1, ""))
            cmd3.Parameters.AddWithValue("@taa07", If(loc2, ""))
            data_adapter3 = New SqlClient.SqlDataAdapter(cmd3)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                dooo1 = "1"
                TextBox1.Text = data_row3.Item("taa06")
                dooo1 = "1"
                TextBox3.Text = data_row3.Item("taa07")
                TextBox2.Text = data_row3.Item("taa09")

                strSQL4 = "select * from drarador33 where taa01 = @taa01 and taa24 = '1' order by taa27"
                Dim cmd4 As New SqlCommand(strSQL4, New SqlConnection(CSUD))
                cmd4.Parameters.AddWithValue("@taa01", data_row3.Item("taa01").ToString())
                data_adapter4 = New SqlClient.SqlDataAdapter(cmd4)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                If kk4 >= 0 Then
                    data_row4 = data_set4.Tables(0).Rows(kk4)
                    Label34.Text = data_row4.Item("taa09")
                    Label38.Text = data_row4.Item("taa06")

                End If
                Label71.Text = data_row3.Item("taa22")
                Label15.Text = data_row3.Item("taa08")
                Label16.Text = data_row3.Item("taa01")
                Label18.Text = data_row3.Item("taa27")
                Label44.Text = data_row3.Item("taa11")
                Dim date4 As New DateTimePicker
                date4.Value = Now
                If Format(date4.Value, "yyyy/MM/dd") < data_row3.Item("taa27") Then
                    Label26.Text = "عقد مفتوح"
                    Label26.ForeColor = Color.DarkGreen
                    Label18.ForeColor = Color.DarkGreen
                    CheckBox4.Enabled = True
                    CheckBox2.Enabled = True
                    CheckBox5.Enabled = True
                Else
                    Label26.Text = "عقد منتهي"
                    Label26.ForeColor = Color.Red
                    Label18.ForeColor = Color.Red
                    CheckBox4.Checked = False
                    CheckBox4.Enabled = False
                    CheckBox2.Checked = False
                    CheckBox2.Enabled = False
                    CheckBox5.Checked = False
                    CheckBox5.Enabled = False
                End If
                ListView2.Items.Clear()
                ListView2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4221")
        End Try
    End Sub
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        ' Like ListView1_Enter, this selects the first match so the list has a current item; no
        ' KeyPress handler for ListView2 appears here.
        If ListView2.Items.Count >= 1 Then ListView2.Items(0).Selected = True
    End Sub

End Class
