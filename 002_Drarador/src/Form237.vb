' Maintains the groups stored in libraa22 (number taa01, date taa02, user taa03, name taa04, plus
' a serial) through a numbered card editor and a ListView of all rows. ToolStripButton1_Click
' resets the form to a new card numbered one past the last taa01. lod_card fills the card from a
' stored row and switches to edit mode, and boi records which mode is active, which decides how
' ToolStripButton2_Click saves. A new card is inserted through saave; an edited card is rewritten
' by updatee, which inserts a fresh row, deletes the loaded one by sertt_lode and carries a rename
' over to treetable1. The navigation buttons, the list and the number box all go through lod_card,
' so bba, sertt_lode and old_num179 are set there before an edit-mode save or delete.
Imports System.Data.SqlClient
Public Class Form237
    ''' <summary>
    ''' Colour table handed to the ToolStripProfessionalRenderer of both tool strips in
    ''' Form237_Load.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter

    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet

    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow

    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String


    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer


    ''' <summary>
    ''' taab is the next free number computed by ToolStripButton1_Click; bba is the number on the
    ''' card as an integer, used by save and delete.
    ''' </summary>
    Dim taab As Integer
    Dim bba As Integer
    ''' <summary>
    ''' Mode flag: "n" after ToolStripButton1_Click resets for a new card, "o" after lod_card;
    ''' ToolStripButton2_Click branches on it for both the duplicate check and the save path.
    ''' </summary>
    Dim boi As String
    ''' <summary>
    ''' Card date as yyyy/MM/dd text, set just before saving; in a .NET custom format the slash
    ''' stands for the current culture's date separator.
    ''' </summary>
    Dim dtt1 As String
    ''' <summary>
    ''' Serial of the row lod_card loaded, or 0 when no row is loaded; updatee deletes by it and the
    ''' edit-mode duplicate check compares against it.
    ''' </summary>
    Dim sertt_lode As Integer = 0
    ''' <summary>
    ''' The group name as it was when loaded, so updatee can tell whether TextBox1 was renamed and
    ''' which treetable1 rows to rewrite.
    ''' </summary>
    Dim old_num179 As String
    Dim item As ListViewItem


    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets to a blank new card and refills the list; form load, a new save, a delete and
    ''' navigation on an empty table all come back here.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name
            ListView2.Items.Clear()
            strSQL1 = "select * from libraa22 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, so -1 means the table is empty.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                ' The query orders by taa01, so the last row holds the highest number; with
                ' numbers 1, 2 and 5 stored, the next card is 6.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
                For n = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(n)
                    ' List columns are number, name and date, in that order; the click handlers
                    ' read the name back from SubItems(1).
                    item = ListView2.Items.Add(data_row1.Item("taa01"))
                    item.SubItems.Add(data_row1.Item("taa04"))
                    item.SubItems.Add(data_row1.Item("taa02"))
                Next
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            ' bba takes the number back from the box by implicit conversion, so it matches what
            ' the user sees.
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            TextBox1.Text = ""
            ' No row is loaded yet, so there is no stored serial for the edit-mode checks to
            ' compare against.
            sertt_lode = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected row's number into the card. With several rows selected the last one wins;
    ''' old_num179 is set here and again by lod_card from the stored row.
    ''' </summary>
    Private Sub ListView2_Click(sender As Object, e As EventArgs) Handles ListView2.Click
        Try
            Dim my_val As String
            Dim my_val1 As String
            For Each item As ListViewItem In ListView2.SelectedItems
                my_val = item.SubItems(0).Text.Trim
                my_val1 = item.SubItems(1).Text.Trim
                old_num179 = my_val1

            Next
            ' my_val is a String and lod_card takes an Integer, so it is converted implicitly; a
            ' failed conversion lands in the catch below.
            lod_card(my_val)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4309")

        End Try
    End Sub
    ''' <summary>
    ''' Behaves exactly like ListView2_Click.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim my_val As String
            Dim my_val1 As String
            For Each item As ListViewItem In ListView2.SelectedItems
                my_val = item.SubItems(0).Text.Trim
                my_val1 = item.SubItems(1).Text.Trim
                old_num179 = my_val1

            Next
            lod_card(my_val)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4309")

        End Try
    End Sub
    Private Sub Form237_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ' Starts the form on a blank new card with the list filled.
            ToolStripButton1_Click(sender, e)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the card after checking that the name is not taken, then asks for confirmation. Both
    ''' the check and the save depend on boi, so lod_card or ToolStripButton1_Click must have run
    ''' first.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If boi = "n" Then
                ' New mode: any existing row with this name blocks the save.
                strSQL3 = "select * from libraa22 where taa04 = @taa04 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa04", TextBox1.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    If True = True Then
                        MsgBox("الرجاء التحقق من اسم المجموعة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                        TextBox1.Select()
                        TextBox1.Focus()
                        Exit Sub
                    End If

                End If
            ElseIf boi = "o" Then
                ' Edit mode: a match is allowed only when it is the row being edited.
                strSQL3 = "select * from libraa22 where taa04 = @taa04 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa04", TextBox1.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' Only the last matching row is compared; with the card loaded from serial 7
                    ' and its name unchanged, the match has serial 7 and the save goes on.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If Val(data_row3.Item("serial")) <> sertt_lode Then
                        MsgBox("الرجاء التحقق من اسم المجموعة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                        TextBox1.Select()
                        TextBox1.Focus()
                        Exit Sub
                    End If

                End If
            End If


            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information _
             , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then

                ' Set here because both saave and updatee read dtt1.
                dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                If boi = "n" Then
                    ' saave reports its own errors and does not rethrow, so the form is reset even
                    ' when the insert failed.
                    saave()
                    ToolStripButton1_Click(sender, e)
                ElseIf boi = "o" Then

                    If bba > 0 Then

                        ' If updatee throws, the catch below skips the reload, the list refill and
                        ' the success message.
                        updatee(bba)
                        ' Reloads the card so sertt_lode and old_num179 describe what is now
                        ' stored under bba.
                        lod_card(bba)
                        ' The list is refilled here rather than through ToolStripButton1_Click,
                        ' which would reset the card to new mode.
                        ListView2.Items.Clear()
                        strSQL1 = "select * from libraa22 order by taa01 "
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1

                        For n = 0 To kk1
                            data_row1 = data_set1.Tables(0).Rows(n)
                            item = ListView2.Items.Add(data_row1.Item("taa01"))
                            item.SubItems.Add(data_row1.Item("taa04"))
                            item.SubItems.Add(data_row1.Item("taa02"))
                        Next

                        MsgBox("لقد تم تعديل اسم المجموعة المتنوعة بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")

                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub

    ''' <summary>
    ''' The number comes from the table at save time, not from taab or the box, so the card is
    ''' stored as one past the current highest taa01 whatever number is shown.
    ''' </summary>
    Sub saave()
        Try
            strSQL2 = "select * from libraa22 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim itfarag As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' itfarag is a String, so Val's result is stored as text and the addition converts
                ' it back to a number; a last taa01 of 5 gives "6".
                itfarag = Val(data_row2.Item("taa01"))
                itfarag = itfarag + 1
            Else
                itfarag = 1
            End If

            ' Values go in positionally: number, date, the user shown on the card, the name, then
            ' sixteen empty strings.
            insert_record001("libraa22", itfarag, dtt1, ToolStripLabel4.Text, TextBox1.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            MsgBox("تم اضافة البطاقة بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")

        End Try

    End Sub

    ''' <summary>
    ''' Inserts positionally, so the table's written columns must match the order of the twenty
    ''' values. Each Nothing is sent as an empty string. Failures are shown in a message box and then
    ''' rethrown, so callers skip their success steps.
    ''' </summary>
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        ' oCmd only carries the connection; the insert itself runs on cmd.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Dim mystring As String
        Try
            oCmd.Connection.Open()
            ' Only the values are parameters; table_name is placed into the text as given.
            mystring = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
            cmd.CommandText = mystring
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the group by inserting it again under this number with the current user_name and
    ''' dtt1 and then deleting the loaded row by its serial, so a failed insert keeps the loaded row
    ''' and its error is passed on. When the name has changed, every treetable1 row whose trem65
    ''' holds the old name is given the new one, one row per serial.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        insert_record001("libraa22", t1, dtt1, user_name, TextBox1.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
        ' delet_record1 shows its own errors without throwing, so a failed delete leaves both the
        ' old and the new row, and this method carries on.
        delet_record1("libraa22", "serial", sertt_lode)

        If old_num179 <> TextBox1.Text.Trim Then

            ' old_num179 is passed as empty text when it was never set.
            query3 = "select * from treetable1 where trem65 = @trem65 "
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@trem65", If(old_num179, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            For n = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(n)
                ' The serial reaches update_record1 as text through its String parameter.
                update_record1("treetable1", TextBox1.Text.Trim, data_row3.Item("serial"))
            Next

        End If

        MsgBox("تم تعديل البطاقة بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
    End Sub
    ''' <summary>
    ''' Sets trem65 on the rows of table_name whose serial equals t2; the column is fixed whatever
    ''' table is named. Errors are shown and swallowed, so updatee's loop continues with the next
    ''' serial.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim mystring As String = "update " & table_name & " set  trem65 = @t1 where serial = @t2"
            Dim cmd As SqlCommand = New SqlCommand(mystring, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4336")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2; ToolStripButton3_Click deletes by
    ''' number and updatee by serial. Errors are shown and not rethrown.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim mystring As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim cmd As SqlCommand = New SqlCommand(mystring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the card numbered t1 and puts the form into edit mode, setting bba, sertt_lode and
    ''' old_num179 for the next save or delete.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try
            ' Numbers below 1 become 1, so Previous on card 1 gives Val("1") - 1 = 0 and stays on
            ' card 1.
            If t1 <= 0 Then
                t1 = 1
            End If

            ' Set before the lookup, so a number with no row also leaves the form in edit mode,
            ' with sertt_lode 0.
            boi = "o"
            strSQL3 = "select * from libraa22 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' If several rows share the number, the last one returned is loaded.
                data_row3 = data_set3.Tables(0).Rows(kk3)

                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3.Item("taa03")
                ToolStripLabel5.Visible = False
                ' The date is stored as text and parsed with the current culture.
                DateTimePicker1.Value = DateTime.Parse(data_row3.Item("taa02"))
                TextBox1.Text = data_row3.Item("taa04")
                old_num179 = TextBox1.Text.Trim
                sertt_lode = data_row3.Item("serial")

            Else
                ' No row has this number: the card shows it blank under the current user and makes
                ' ToolStripLabel5 visible.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now
                TextBox1.Text = ""
                sertt_lode = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the lowest number, the first row in taa01 order; with an empty table it resets to a
    ''' new card instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL4 = "select * from libraa22 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim itfarag As Integer
                itfarag = data_row4.Item("taa01")
                lod_card(itfarag)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the highest number, the last row in taa01 order, or resets when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from libraa22 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim itfarag As Integer
                itfarag = data_row4.Item("taa01")
                lod_card(itfarag)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back one number without checking that it exists, so a gap shows a blank card through
    ''' lod_card's missing-row branch.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Steps forward only while the next number does not pass the highest stored one.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            strSQL4 = "select * from libraa22 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim itfarag As Integer
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                itfarag = Val(data_row4.Item("taa01"))
            End If

            ' With an empty table itfarag stays 0, so nothing loads; with a highest number of 5
            ' and card 5 shown, 5 >= 6 fails and the card stays.
            If itfarag >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row with the card's number after confirmation, then resets to a new card.
    ''' delet_record1 reports its own errors, so the success message and the reset follow even when
    ''' the delete failed.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try

            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information _
             , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                delet_record1("libraa22", "taa01", bba)

                MsgBox("تم حذف البطاقة بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")

                ToolStripButton1_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click
    End Sub
    ''' <summary>
    ''' Enter in the number box loads that card; leaving the box loads it again, so both paths keep
    ''' bba in step with the box.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            Call lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Call lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
    End Sub
End Class
