' Keeps the records of table libraa12, where each row holds a number (taa01), a date (taa02), a
' user (taa03), a name (taa04) and a serial, and shows them in ListView2. ToolStripButton1_Click
' resets the form to a blank new record numbered one past the last row. lod_card loads a record by
' number and switches the mode field boi to "o". Saving inserts a row in "n" mode; in "o" mode
' updatee replaces the loaded row and carries a name change into treetable. Save and delete rely
' on the shared fields bba, sertt_lode, old_num179 and boi, which the reset and lod_card set.
Imports System.Data.SqlClient
Public Class Form179
    ''' <summary>
    ''' Passed to the renderers of both tool strips when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring()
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
    ''' <summary>
    ''' Each kk field holds a row count minus one, so -1 means an empty result and the loops "For i
    ''' = 0 To kk" then run no times.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim taab As Integer
    ''' <summary>
    ''' Number of the record on screen, copied from ToolStripTextBox1; save in "o" mode and delete
    ''' both use it.
    ''' </summary>
    Dim bba As Integer
    ''' <summary>
    ''' Mode flag: "n" for a new record, "o" after lod_card has run.
    ''' </summary>
    Dim boi As String
    Dim dtt1 As String
    ''' <summary>
    ''' Serial of the loaded row, or 0 when none; used by the duplicate-name check and as the delete
    ''' key in updatee.
    ''' </summary>
    Dim sertt_lode As Integer = 0
    ''' <summary>
    ''' Name as loaded; updatee compares it with the edited name to decide whether treetable rows
    ''' must be renamed.
    ''' </summary>
    Dim old_num179 As String
    Dim item As ListViewItem

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the list and prepares a new record; also runs after load, insert, delete and on an
    ''' empty table during navigation.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name
            ListView2.Items.Clear()
            strSQL1 = "select * from libraa12 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' Rows are ordered by taa01, so the last row gives the highest number; with numbers 1,
            ' 2 and 5 the next number is 6.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1("taa01"))
                taab = taab + 1
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' List columns are number, name and date, so SubItems(1) read by the click
                    ' handlers is the name.
                    item = ListView2.Items.Add(data_row1("taa01"))
                    item.SubItems.Add(data_row1("taa04"))
                    item.SubItems.Add(data_row1("taa02"))

                Next
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            ' Implicit conversion from the text box text; bba and the box stay equal.
            bba = ToolStripTextBox1.Text
            ' New-record mode, so the next save inserts.
            boi = "n"
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now()
            TextBox1.Text = ""
            sertt_lode = 0
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected record; if several items are selected, the last one wins.
    ''' </summary>
    Private Sub ListView2_Click(sender As Object, e As EventArgs) Handles ListView2.Click
        Dim num1 As String, num2 As String
        Try
            For Each eachItem As ListViewItem In ListView2.SelectedItems
                num1 = eachItem.SubItems(0).Text.Trim
                num2 = eachItem.SubItems(1).Text.Trim
                ' Overwritten by lod_card, which reads the name again from the stored row.
                old_num179 = num2
            Next
            lod_card(num1)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4309")
        End Try
    End Sub


    ''' <summary>
    ''' Same steps as a single click, so a double click also just loads the record.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Dim num1 As String, num2 As String
        Try
            For Each eachItem As ListViewItem In ListView2.SelectedItems
                num1 = eachItem.SubItems(0).Text.Trim
                num2 = eachItem.SubItems(1).Text.Trim
                old_num179 = num2
            Next
            lod_card(num1)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4309")
        End Try
    End Sub

    Private Sub Form170_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ' Starts the form in new-record mode with the list filled.
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4206")
        End Try

    End Sub

    ''' <summary>
    ''' Saves the form, first refusing a name that another row already uses.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try

            If boi = "n" Then
                ' In new mode any existing row with the same trimmed name blocks the save.
                strSQL3 = "select * from libraa12 where taa04 = @taa04 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa04", TextBox1.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    MsgBox("الرجاء التحقق من اسم المجموعة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                    TextBox1.Select()
                    TextBox1.Focus()
                    Exit Sub
                End If
            ElseIf boi = "o" Then
                strSQL3 = "select * from libraa12 where taa04 = @taa04 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa04", TextBox1.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' Only the last matching row is compared; if its serial equals the loaded one,
                    ' the name belongs to this record and the save goes on. With serial 7 loaded
                    ' and only row 7 holding the name, the check passes.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If Val(data_row3("serial")) <> sertt_lode Then
                        MsgBox("الرجاء التحقق من اسم المجموعة لانه مستخدم", vbInformation + vbMsgBoxRight, "تنبيه")
                        TextBox1.Select()
                        TextBox1.Focus()
                        Exit Sub
                    End If
                End If
            End If

            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                ' Date stored as text in yyyy/MM/dd form, which lod_card later parses back with
                ' DateTime.Parse.
                dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                If boi = "n" Then
                    saave()
                    ' Reset so the form shows the next free number after the insert.
                    ToolStripButton1_Click(sender, e)
                ElseIf boi = "o" Then
                    If bba <= 0 Then Return
                    updatee(bba)
                    ' Reloads the number just saved, so sertt_lode, old_num179 and the controls
                    ' come from the row now stored.
                    lod_card(bba)
                    ListView2.Items.Clear()
                    ' Same list refill as in the reset, without changing the mode or the fields.
                    strSQL1 = "select * from libraa12 order by taa01 "
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1

                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        item = ListView2.Items.Add(data_row1("taa01"))
                        item.SubItems.Add(data_row1("taa04"))
                        item.SubItems.Add(data_row1("taa02"))

                    Next
                    MsgBox("لقد تم تعديل اسم مجموعة الحسابات بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4207")
        End Try
    End Sub
    ''' <summary>
    ''' Takes the number from the database at save time rather than from ToolStripTextBox1, so it
    ''' can differ from the number shown if rows changed meanwhile.
    ''' </summary>
    Sub saave()
        Dim book_num As String
        Try
            strSQL2 = "select * from libraa12 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' book_num is a String: with last taa01 5 it holds "5", and the addition converts
                ' it and yields "6".
                book_num = Val(data_row2("taa01"))
                book_num = book_num + 1
            Else
                book_num = 1
            End If

            ' Values go in as number, date, user label, name; the six optional values are empty
            ' strings.
            insert_record001("libraa12", book_num, dtt1, ToolStripLabel4.Text, TextBox1.Text.Trim)
            MsgBox("تم اضافة البطاقة بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4208")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts ten values by position, so the table's columns, taken in order, must accept exactly
    ''' these ten; Nothing arguments become "". Errors are shown and then rethrown, so the caller's
    ''' Catch shows its own message too.
    ''' </summary>
    Sub insert_record001(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, Optional t5 As String = "", Optional t6 As String = "", Optional t7 As String = "", Optional t8 As String = "", Optional t9 As String = "", Optional t10 As String = "")
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmdd As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Only the values are parameters; the table name is joined into the text.
            cmdd.CommandText = "insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
            For n = 0 To values.Length - 1
                cmdd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
            Next
            cmdd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4209")
            Throw
        Finally
            ' Runs on success and on failure, so the connection is closed either way.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites a group by inserting it again under number t1 and then deleting the loaded row by
    ''' its serial, so the number briefly exists twice. If the insert fails its error is passed on
    ''' and the loaded row is kept.
    ''' </summary>
    Public Sub updatee(t1 As Integer)
        ' Stores the current user_name, not the user shown from the loaded row.
        insert_record001("libraa12", t1, dtt1, user_name, TextBox1.Text.Trim)
        delet_record1("libraa12", "serial", sertt_lode)
        ' Only when the name changed, every treetable row whose trea16 holds the old name is
        ' updated one at a time by its serial.
        If old_num179 <> TextBox1.Text.Trim Then
            query3 = "select * from treetable where trea16 = @trea16 "
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@trea16", If(old_num179, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)

                update_record1("treetable", TextBox1.Text.Trim, data_row3("serial"))


            Next
        End If
        MsgBox("تم تعديل البطاقة بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
    End Sub
    ''' <summary>
    ''' Sets only trea16 on the row with the given serial; errors are shown and not rethrown, so the
    ''' updatee loop goes on.
    ''' </summary>
    Sub update_record1(table_name As String, t1 As String, t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim quer As String = "update " & table_name & " set  trea16 = @t1 where serial = @t2"
            Dim cmdd As SqlCommand = New SqlCommand(quer, oCmd.Connection)
            cmdd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmdd.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd.Connection.Open()
            cmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4336")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row whose given column equals the value; the column name is joined into the
    ''' text. Errors are shown but not rethrown, so updatee goes on even when the delete fails.
    ''' </summary>
    Sub delet_record1(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim quer As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim cmdd As SqlCommand = New SqlCommand(quer, oCmd.Connection)
        cmdd.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmdd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the record with number t1; numbers below 1 are set to 1, and boi becomes "o" whether
    ''' or not a row is found.
    ''' </summary>
    Sub lod_card(t1 As Integer)
        Try
            If t1 <= 0 Then t1 = 1
            boi = "o"
            ' The integer is placed in the SQL text as a quoted literal.
            strSQL3 = "select * from libraa12 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' If several rows share the number, the last one returned is shown.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = Val(data_row3("taa01"))
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3("taa03")
                ToolStripLabel5.Visible = False
                DateTimePicker1.Value = DateTime.Parse(data_row3("taa02"))
                TextBox1.Text = data_row3("taa04")
                old_num179 = TextBox1.Text.Trim
                sertt_lode = data_row3("serial")
            Else
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now()
                TextBox1.Text = ""
                sertt_lode = 0
            End If


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4212")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first row in taa01 order, or resets when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        'first
        Dim num1 As Integer

        Try
            strSQL4 = "select * from libraa12 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                num1 = data_row4("taa01")
                lod_card(num1)

            Else

                ToolStripButton1_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4213")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the last row in taa01 order, or resets when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        'last
        Dim num1 As Integer

        Try
            strSQL4 = "select * from libraa12 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                num1 = data_row4("taa01")
                lod_card(num1)
            Else

                ToolStripButton1_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4214")
        End Try
    End Sub

    ''' <summary>
    ''' Goes to the number one below; from 1 this gives 0, which lod_card turns back into 1. A
    ''' number with no row shows a blank card.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        'previous

        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Moves up one only while the highest stored number is at least the next one: with a highest
    ''' number of 5 it stays at 5, while from 3 it loads 4 even if 4 has no row. On an empty table
    ''' num2 stays 0, so it never moves.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        'next

        Dim num2 As Integer
        Try
            strSQL4 = "select * from libraa12 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                num2 = Val(data_row4("taa01"))

            End If


            If num2 >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4215")
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, deletes every row numbered bba and then resets the form.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        'delete
        Try
            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then

                delet_record1("libraa12", "taa01", bba)
                MsgBox("تم حذف البطاقة بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
                ToolStripButton1_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4216")
        End Try
    End Sub
    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub
    ''' <summary>
    ''' Enter loads the typed number; text that Val cannot read gives 0, which lod_card turns into
    ''' 1.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then


            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box also reloads the controls from the database, replacing any text shown in
    ''' TextBox1.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave

        lod_card(Val(ToolStripTextBox1.Text.Trim))

    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub
End Class
