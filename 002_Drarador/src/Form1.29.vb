' Handles a group of main-form events: moving a tot_sho row one place down in DataGrid3, filling
' the reminder list for a calendar date and the current user, opening sales forms from that list,
' and closing the open database either to go back to the database list or to quit. The handlers
' share module-level adapters, data sets, row counters, the connection strings CSUD and CSDD, and
' values such as data_base_name, tarkhname, user_name and close_lan. Both closing paths stamp the
' data_base record with the current date and time and then call Process9_Exited while
' Status_Drarador is "OUT". Many of the smaller handlers only forward to another handler or show
' or hide a panel.
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Imports zxing
Imports DevComponents
Imports DevComponents.DotNetBar.Controls
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Management

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the selected row with the row whose tot4 is one higher, then reloads the table sorted
    ''' by tot4. For example, if the selected name has tot4 = 4 and another row has tot4 = 5, the
    ''' first update gets position "4" with the other name and the second gets position "5" with the
    ''' selected name.
    ''' </summary>
    Private Sub Label191_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label191.Click
        Dim rowNo As Integer
        Dim nextName, curName As String
        Dim curOrder As Integer
        Try
            ' RowNumber and column 0 of the current cell give the name used to look up the row's
            ' tot4 position.
            rowNo = DataGrid3.CurrentCell.RowNumber
            Try
                curName = DataGrid3(rowNo, 0).ToString
            Catch ex As Exception
                ' If the first column cannot be read, the method returns without a message.
                Exit Sub
            End Try
            strSQL77 = "select * from tot_sho where tot1 = @tot1 order by tot4"
            data_adapter77 = New SqlClient.SqlDataAdapter(strSQL77, CSUD)
            data_adapter77.SelectCommand.Parameters.AddWithValue("@tot1", curName & "")
            data_set77 = New DataSet
            data_adapter77.Fill(data_set77)
            k77 = data_set77.Tables(0).Rows.Count - 1
            ' k77 is the row count minus one, so this holds only when exactly one row matched.
            ' With no match or several, nothing is moved.
            If k77 = "0" Then
                data_row77 = data_set77.Tables(0).Rows(k77)
                curOrder = data_row77.Item("tot4")
            Else
                Exit Sub
            End If
            ' The second lookup uses curOrder + 1 as a quoted string, so curOrder 4 searches for
            ' tot4 = '5'. If no row, or more than one row, has that value, the method exits before
            ' anything is updated. This makes the last row in the order a no-op.
            strSQL77 = "select * from tot_sho where tot4 = '" & CStr(curOrder + 1) & "' order by tot4"
            data_adapter77 = New SqlClient.SqlDataAdapter(strSQL77, CSUD)
            data_set77 = New DataSet
            data_adapter77.Fill(data_set77)
            k77 = data_set77.Tables(0).Rows.Count - 1
            If k77 = "0" Then
                data_row77 = data_set77.Tables(0).Rows(k77)
                nextName = data_row77.Item("tot1")
            Else
                Exit Sub
            End If
            ' The two updates run in this order without a transaction, and each passes the table
            ' name, a position and a name to update_record4.
            update_record4("tot_sho", CStr(curOrder), nextName)
            update_record4("tot_sho", CStr(curOrder + 1), curName)
            ' Reloads the whole table in tot4 order so the grid shows the new sequence.
            ' DisplayResults3 runs before the new table is bound to DataGrid3.
            strsql78 = "select * from tot_sho order by tot4"
            data_adapter78 = New SqlClient.SqlDataAdapter(strsql78, CSUD)
            data_set78 = New DataSet
            data_adapter78.Fill(data_set78)
            DisplayResults3()
            DataGrid3.DataSource = data_set78.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A1323")
        End Try
    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        ButtonItem54_Click(sender, e)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' Starts Internet Explorer on the fixed site address. A failure to start, for example
            ' when the program is missing, is reported with code A2030.
            System.Diagnostics.Process.Start("iexplore.exe", "vendor-site.example")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A2030")
        End Try
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Try
            ' Same launch as ToolStripButton4, but the argument points at the setup archive on
            ' that site, and errors report code A2031.
            System.Diagnostics.Process.Start("iexplore.exe", "vendor-site.example/ver/product_setup.zip")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A2031")
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it only runs where it is wired to an event elsewhere. It opens the
    ''' same address as ToolStripButton4.
    ''' </summary>
    Private Sub WwwlibramwcsusToolStripMenuItem1107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start("iexplore.exe", "vendor-site.example")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A2030")
        End Try
    End Sub

    ''' <summary>
    ''' Identical to the handler above, including the A2030 error code.
    ''' </summary>
    Private Sub WwwlibramwcsusToolStripMenuItem1106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start("iexplore.exe", "vendor-site.example")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A2030")
        End Try
    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        ButtonItem0410_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Lists the drarador001 rows whose taz08 equals t1 and whose taz06 equals the current
    ''' user_name. It shows taz01, taz02, taz03, taz05 and taz07 as the five ListView2 columns, then
    ''' puts the row count in the TabPage2 caption.
    ''' </summary>
    Public Sub load_view(ByVal t1 As String)
        Dim t2, t3, t4, t5, t6 As String
        Try
            strSQL1 = "select * from drarador001 where taz08 = @taz08 and taz06 = @taz06"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' Appending "" turns a Nothing argument into an empty string before it is bound, so
            ' the parameter always has a string value.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taz08", t1 & "")
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taz06", user_name & "")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, so it is -1 when nothing matches. The loop below then
            ' does not run and the list stays empty.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ListView2.Items.Clear()
            For i As Integer = ("0") To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                t2 = data_row1.Item("taz01")
                t3 = data_row1.Item("taz02")
                t4 = data_row1.Item("taz03")
                t5 = data_row1.Item("taz05")
                t6 = data_row1.Item("taz07")
                Item = ListView2.Items.Add(t2)
                Item.SubItems.Add(t3)
                Item.SubItems.Add(t4)
                Item.SubItems.Add(t5)
                Item.SubItems.Add(t6)
            Next
            ' The caption wording depends on close_lan. Values "1" and "3" use the same Arabic
            ' text, and "2" uses English. With three matching rows, kk1 = 2 and the count shown is
            ' 3. Any other close_lan value leaves the caption unchanged.
            If close_lan = "1" Then
                If kk1 < 0 Then
                    TabPage2.Text = "جدول تذكير(0)"
                Else
                    TabPage2.Text = "جدول تذكير(" & CStr(kk1 + 1) & ")"
                End If
            ElseIf close_lan = "2" Then
                If kk1 < 0 Then
                    TabPage2.Text = "(Reminder(0"
                Else
                    TabPage2.Text = ")Reminder(" & CStr(kk1 + 1)
                End If
            ElseIf close_lan = "3" Then
                If kk1 < 0 Then
                    TabPage2.Text = "جدول تذكير(0)"
                Else
                    TabPage2.Text = "جدول تذكير(" & CStr(kk1 + 1) & ")"
                End If
            End If
        Catch ex As Exception
            ' After any failure, for example a missing column or table, the message is shown and
            ' the table name drarador001 is passed to delet_record5 and insert_table_taz.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A2157")
            delet_record5("sysmaintplan_subplans", "drarador001")
            insert_table_taz("drarador001")
        End Try
    End Sub

    Private Sub TabPage2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        ' The end of the calendar selection is formatted as yyyy/MM/dd, so taz08 is compared
        ' against text in that form, such as 2015/03/07. Entering the tab therefore always
        ' refreshes the list for the selected day.
        date3 = Format(MonthCalendar1.SelectionEnd(), "yyyy/MM/dd")
        load_view(date3)
    End Sub

    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Dim t1, t2 As String
        Try

            ' With several items selected, only the last one's values are kept. With none
            ' selected, t1 stays Nothing and no form opens.
            For Each item As ListViewItem In ListView2.SelectedItems
                t1 = item.SubItems(0).Text.Trim
                t2 = item.SubItems(1).Text.Trim
            Next

            ' Only rows whose first column holds one of the two sales types open Form103. The
            ' document number in the second column is placed in the shared variable number before
            ' the form is created and shown.
            If t1 = "مبيع آجل" Or t1 = "مبيع نقدي" Then
                number = t2
                Dim f As New Form103
                f.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A2158")
            Exit Sub
        End Try
    End Sub

    Private Sub Label167_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label167.Click
        ButtonItem0407_Click(sender, e)
    End Sub

    Private Sub Label122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label122.Click
        GroupBox7.Visible = False
    End Sub

    Private Sub ToolStripStatusLabel13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel13.Click
        ButtonItem83_Click(sender, e)
    End Sub

    Private Sub ToolStripStatusLabel12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel12.Click
        Dim ff As New Form107
        ff.Show()
    End Sub


    Private Sub ButtonItem0107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem0107.Click
        ' Shows GroupBox6 above the other controls and moves focus to Button1 so the panel can be
        ' used from the keyboard right away.
        GroupBox6.Visible = True
        GroupBox6.BringToFront()
        Button1.Select()
    End Sub

    Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem1.Click
        ' Process11_Exited runs first. If a database is open, its record is then stamped before
        ' the logout call and the application exit.
        Process11_Exited(sender, e)
        If data_base_name <> "" Then
            ' hh gives a 12-hour clock and tt gives the culture's AM/PM designator. The two Arabic
            ' designators are mapped to PM and AM, and any other designator is appended unchanged.
            ' For example, 03.15 with the Arabic PM marker becomes "03.15PM".
            Dim u1 As String = Format(Now, "hh.mm")
            Dim u2 As String = Format(Now, "tt")
            Dim otime As String

            If u2 = "م" Then
                otime = u1 & "PM"
            ElseIf u2 = "ص" Then
                otime = u1 & "AM"
            Else
                otime = u1 & u2
            End If
            otime1 = otime
            date1 = Format(Now(), "yyyy/MM/dd")
            ' For "Master" and the second fixed user name, update_record601 is called without
            ' Master_acc_code. Every other user goes through update_record6, which also receives
            ' Master_acc_code.
            If tarkhname = "Master" Or tarkhname = "سامر يوسف" Then
                update_record601("data_base", comp_name, date1, otime1, disk_f, tarkhname, data_base_name)
            Else
                update_record6("data_base", comp_name, date1, otime1, Master_acc_code, disk_f, tarkhname, data_base_name)
            End If
            ' Errors from Process9_Exited are swallowed so the exit still goes ahead. Status_Drarador
            ' holds "OUT" only for the length of that call.
            Try
                Status_Drarador = "OUT"
                Process9_Exited(sender, e)
                Status_Drarador = "NOTHING"
            Catch ex As Exception
            End Try
        End If
        Try
            ' close_ii is set to 2 before Application.Exit, and any exception from the exit is
            ' ignored.
            close_ii = 2
            Application.Exit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonItem0105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem0105.Click
        GroupBox10.Visible = False
        ' Hides GroupBox10 and sends it back before Form81 opens, so the panel is not left over
        ' the new form.
        GroupBox10.SendToBack()
        Dim FF As New Form81
        FF.Show()
    End Sub

    Private Sub ButtonItem0104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem0104.Click
        Process2_Exited(sender, e)
    End Sub

    Private Sub Process3_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process3.Exited
        ButtonItem0101_Click(sender, e)
    End Sub

    Private Sub ButtonItem0103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem0103.Click
        ' The wait cursor and GroupPanel2 are shown first. DoEvents lets them paint before the
        ' long close-and-reload work runs on the UI thread through Process3_Exited and
        ' ButtonItem0101_Click.
        Me.Cursor = Cursors.WaitCursor
        GroupPanel2.Visible = True
        GroupPanel2.BringToFront()
        Application.DoEvents()
        Process3_Exited(sender, e)
        GroupPanel2.Visible = False
        Me.Cursor = Cursors.Default
        ' Status_Drarador1 is set to "close" only after the reload has returned. If the reload
        ' fails, its own handler shows the error, and this line still runs.
        Status_Drarador1 = "close"
    End Sub

    ''' <summary>
    ''' Closes the current database and rebuilds the database list. In order, it resets the session
    ''' flags, disables the database-dependent buttons, calls start_new, stamps and possibly backs
    ''' up the open database, calls Process9_Exited, clears data_base_name and refills DataGridView1
    ''' from data_base.
    ''' </summary>
    Private Sub ButtonItem0101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem0101.Click
        Dim u1, u2, otime As String
        Try
            Me.Cursor = Cursors.WaitCursor
            nfez = "0"
            start = "0"
            ' f is set to 1 only when it currently equals "0". Any other value is left as it is.
            If f = "0" Then
                f = 1
            End If
            ButtonItem02.Enabled = False
            ButtonItem81.Enabled = False
            ButtonItem03.Enabled = False
            ButtonItem106.Enabled = False
            ButtonItem04.Enabled = False
            ButtonItem34.Enabled = False
            ButtonItem07.Enabled = False
            ButtonItem06.Enabled = False
            ButtonItem12.Enabled = False
            ButtonItem13.Enabled = False
            ButtonItem105.Enabled = False
            ButtonItem104.Enabled = False
            ButtonItem107.Enabled = False
            ButtonItem4.Enabled = False
            ButtonItem117.Enabled = False
            doo = 1
            start_new()
            If data_base_name <> "" Then
                u1 = Format(Now, "hh.mm")
                u2 = Format(Now, "tt")

                If u2 = "م" Then
                    otime = u1 & "PM"
                ElseIf u2 = "ص" Then
                    otime = u1 & "AM"
                Else
                    otime = u1 & u2
                End If
                otime1 = otime
                date1 = Format(Now(), "yyyy/MM/dd")
                If tarkhname = "Master" Or tarkhname = "سامر يوسف" Then
                    update_record601("data_base", comp_name, date1, otime1, disk_f, tarkhname, data_base_name)
                Else
                    update_record6("data_base", comp_name, date1, otime1, Master_acc_code, disk_f, tarkhname, data_base_name)
                End If

                ' chk_bak runs when ver_net is empty, which is treated as a standalone install.
                ' When ver_net is 1, it runs only if this computer's name equals server_name, so
                ' networked clients skip it.
                If ver_net = "" Then
                    chk_bak()
                ElseIf ver_net = 1 Then
                    If My.Computer.Name = server_name Then
                        chk_bak()
                    End If
                End If
            End If
            ' Errors from Process9_Exited are ignored so the list below is still rebuilt.
            Try
                Status_Drarador = "OUT"
                Process9_Exited(sender, e)
                Status_Drarador = "NOTHING"
            Catch ex As Exception
            End Try

            Label116.Text = ToolStripButton1.Text
            Label9.Text = ""
            data_base_name = ""

            DataGridView1.Rows.Clear()
            ' "Master" and the second fixed user name see every database, newest first by ldate
            ' and itime. Otherwise, c_code from 1 to 15 decides how many of the parameters @c0 to
            ' @c14 are matched against dba10. Any other c_code, including 0, matches only @c0.
            If tarkhname = "Master" Or tarkhname = "سامر يوسف" Then
                strsql249 = "select * from data_base order by ldate DESC,itime DESC"
            ElseIf c_code = 1 Then
                strsql249 = "Select * from data_base where dba10 = @c0 order by dname"

            ElseIf c_code = 2 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 order by dname"

            ElseIf c_code = 3 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 order by dname"
            ElseIf c_code = 4 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 order by dname"
            ElseIf c_code = 5 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 order by dname"
            ElseIf c_code = 6 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 order by dname"
            ElseIf c_code = 7 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 order by dname"
            ElseIf c_code = 8 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 order by dname"
            ElseIf c_code = 9 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 order by dname"
            ElseIf c_code = 10 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 order by dname"

            ElseIf c_code = 11 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 order by dname"

            ElseIf c_code = 12 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 order by dname"

            ElseIf c_code = 13 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 order by dname"

            ElseIf c_code = 14 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 or dba10 = @c13 order by dname"

            ElseIf c_code = 15 Then
                strsql249 = "Select * from data_base where dba10 = @c0 or dba10 = @c1 or dba10 = @c2 or dba10 = @c3 or dba10 = @c4 or dba10 = @c5 or dba10 = @c6 or dba10 = @c7 or dba10 = @c8 or dba10 = @c9 or dba10 = @c10 or dba10 = @c11 or dba10 = @c12 or dba10 = @c13 or dba10 = @c14 order by dname"
            Else

                strsql249 = "Select * from data_base where dba10 = @c0 order by dname"

            End If

            data_adapter249 = New SqlClient.SqlDataAdapter(strsql249, CSDD)
            ' All fifteen parameters are always added, whichever query text was chosen. The text
            ' refers only to the first c_code of them. Nothing codes are replaced by "" so each
            ' parameter has a string value.
            Dim accCodes() As String = {acc_code, acc_code1, acc_code2, acc_code3, acc_code4, acc_code5, acc_code6, acc_code7, acc_code8, acc_code9, acc_code10, acc_code11, acc_code12, acc_code13, acc_code14}
            For p As Integer = 0 To accCodes.Length - 1
                data_adapter249.SelectCommand.Parameters.AddWithValue("@c" & p, If(accCodes(p), ""))
            Next
            data_set249 = New DataSet
            data_adapter249.Fill(data_set249)
            kk249 = data_set249.Tables(0).Rows.Count - 1
            If kk249 >= 0 Then

                ' The grid gets one row per database and is then padded with blank rows. With
                ' three databases, kk249 = 2, so 3 rows are added and then 8 more, giving 11. With
                ' none, the else branch adds 10 blank rows.
                DataGridView1.Rows.Add(kk249 + 1)
                If kk249 < 10 Then
                    DataGridView1.Rows.Add(10 - kk249)
                End If

                For i As Integer = 0 To kk249
                    data_row249 = data_set249.Tables(0).Rows(i)
                    ' Each grid column is filled from a fixed data_base field. Note that Column6
                    ' takes dba01 and Column5 takes otime, so the column numbers do not follow the
                    ' field order.
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row249.Item("dname")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row249.Item("comp")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row249.Item("ldate")
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row249.Item("itime")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row249.Item("dba01")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row249.Item("otime")
                Next
            Else

                DataGridView1.Rows.Add(10)

            End If

            coloring_rows_DataGridView1(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' When no database is listed, Label2 is disabled and the create controls stay enabled,
            ' and the method returns before the demo checks.
            If kk249 < 0 Then
                Label2.Enabled = False
                Label17.Enabled = True
                ButtonItem0102.Enabled = True
                Exit Sub

            End If
            ' In demo mode (demo1 = 1), three or more listed databases disable Label17 and
            ' ButtonItem0102. Label161 is shown whenever demo mode is on.
            If demo1 = 1 And kk249 >= 2 Then
                Label17.Enabled = False
                ButtonItem0102.Enabled = False
            End If
            If demo1 = 1 Then
                Label161.Visible = True
            End If
            Label2.Enabled = True
            del = "0"
            ToolStripStatusLabel5.Text = "فارغ"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Contoso Office - A1426")
            Exit Sub

        Finally
            ' The Finally block restores the default cursor on every path, including the early
            ' Exit Sub statements above.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
