' Counts distinct bill and bond numbers for a date into desk labels, switches the main form
' between desk views from toolbar buttons, recomputes the balance summary table tot_sho, and
' supplies small SQL Server update and delete helpers. A date change in MonthCalendar1 sends one
' formatted date string through get_diary, hrk_yamwea and load_view in that order. The queries
' keep their results in form-level fields such as query3, data_set3, data_row77 and oCmd, so each
' call overwrites what the previous one left there. Most helpers connect through CSUD, while
' update_record5 and update_record501 use CSDD. Each database routine reports an exception in a
' message box instead of rethrowing it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports DevComponents.DotNetBar
Imports System.Management
Imports Microsoft.Reporting.WinForms
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills eight labels with the number of distinct bnumber values each table holds for the given
    ''' date. bill2, bill, bill4, bill3 and billt1 are matched on bdate, and bond3, bond2 and bond1
    ''' on dedate. Each block repeats the same query-then-count pattern with a different table and
    ''' label, so a change to the counting rule must be made in all eight.
    ''' </summary>
    Sub hrk_yamwea(ByVal datee As String)
        Try
            query3 = "select * from bill2 where bdate = @datee order by bnumber"
            ' A bare midnight time string stops the method before any label is touched, so the
            ' labels keep their previous text. The year/month/day string built in
            ' MonthCalendar1_DateChanged never equals this value.
            If datee = "12:00:00 AM" Then Exit Sub
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            ' Appending an empty string turns Nothing into an empty value. The date goes to the
            ' server as a text parameter.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index, so an empty result gives -1 and falls to the Else branch,
            ' which shows 0.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                ' Counting relies on ORDER BY bnumber, which keeps rows of one number next to each
                ' other, so a new number is counted whenever bnumber differs from the previous
                ' row. For bnumbers 5, 5, 7 the count becomes 1 at the first 5, stays 1 at the
                ' second and becomes 2 at 7. A row whose bnumber equals 0 matches the starting
                ' value of nuum and adds nothing.
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label94.Text = nuum1

            Else
                Label94.Text = "0"
            End If
            query3 = "select * from bill where bdate = @datee order by bnumber"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label96.Text = nuum1
            Else
                Label96.Text = "0"
            End If
            query3 = "select * from bill4 where bdate = @datee order by bnumber"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label100.Text = nuum1
            Else
                Label100.Text = "0"
            End If
            query3 = "select * from bill3 where bdate = @datee order by bnumber"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label98.Text = nuum1
            Else
                Label98.Text = "0"
            End If
            ' The three bond tables filter on dedate instead of bdate. The counting is otherwise
            ' identical.
            query3 = "select * from bond3 where dedate = @datee order by bnumber"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label99.Text = nuum1
            Else
                Label99.Text = "0"
            End If
            query3 = "select * from bond2 where dedate = @datee order by bnumber"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label97.Text = nuum1
            Else
                Label97.Text = "0"
            End If
            query3 = "select * from billt1 where bdate = @datee order by bnumber"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label15.Text = nuum1
            Else
                Label15.Text = "0"
            End If
            query3 = "select * from bond1 where dedate = @datee order by bnumber"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@datee", datee & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= "0" Then
                nuum = "0"
                nuum1 = "0"
                For i = "0" To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3.Item("bnumber") <> nuum Then
                        nuum = data_row3.Item("bnumber")
                        nuum1 = nuum1 + 1
                    End If
                Next i
                Label95.Text = nuum1
            Else
                Label95.Text = "0"
            End If
        Catch ex As Exception
            ' An error in any block skips all remaining tables, so the labels after the failing
            ' one keep their old text.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1277")
        End Try
    End Sub
    ''' <summary>
    ''' Writes comp, ldate, itime and dba06 to dba08 on every row of table_name whose dname equals
    ''' t7. It uses a fresh connection from CSDD rather than CSUD. Only the values are parameters:
    ''' table_name is placed into the SQL text as given, because identifiers cannot be bound as
    ''' parameters.
    ''' </summary>
    Sub update_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Try
            oCmd.Connection.Open()
            Dim str1 As String
            str1 = "update " & table_name & " set comp = @t1 ,ldate = @t2, itime = @t3 , dba06= @t4, dba07= @t5, dba08= @t6 where dname = @t7"
            Dim insert_cmd1 As New SqlCommand(str1, oCmd.Connection)
            insert_cmd1.Parameters.AddWithValue("@t1", t1 & "")
            insert_cmd1.Parameters.AddWithValue("@t2", t2 & "")
            insert_cmd1.Parameters.AddWithValue("@t3", t3 & "")
            insert_cmd1.Parameters.AddWithValue("@t4", t4 & "")
            insert_cmd1.Parameters.AddWithValue("@t5", t5 & "")
            insert_cmd1.Parameters.AddWithValue("@t6", t6 & "")
            insert_cmd1.Parameters.AddWithValue("@t7", t7 & "")
            insert_cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1246")
        Finally
            ' Closing in Finally releases the connection whether the update succeeded or the error
            ' box was shown.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same update as update_record5 without dba06, so the arguments shift by one: t4 and
    ''' t5 go to dba07 and dba08, and t6 is the dname to match.
    ''' </summary>
    Sub update_record501(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Try
            oCmd.Connection.Open()
            Dim str1 As String
            str1 = "update " & table_name & " set comp = @t1 ,ldate = @t2, itime = @t3, dba07= @t4, dba08= @t5 where dname = @t6"
            Dim insert_cmd1 As New SqlCommand(str1, oCmd.Connection)
            insert_cmd1.Parameters.AddWithValue("@t1", t1 & "")
            insert_cmd1.Parameters.AddWithValue("@t2", t2 & "")
            insert_cmd1.Parameters.AddWithValue("@t3", t3 & "")
            insert_cmd1.Parameters.AddWithValue("@t4", t4 & "")
            insert_cmd1.Parameters.AddWithValue("@t5", t5 & "")
            insert_cmd1.Parameters.AddWithValue("@t6", t6 & "")
            insert_cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5205")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets desk to 1 before calling desktop(), then shows the company name, loads the diary for
    ''' date1 and calls chyuio. Unlike the other desk buttons it has no flag check, and it is the
    ''' only one that calls get_diary.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        desk = 1
        desktop()
        Label9.Text = comp_name
        get_diary(date1)
        Label9.Text = comp_name
        Call chyuio()
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        ' GroupBox9 is shown and raised when demo1 is 1 and hidden when it is 0. Any other value
        ' leaves its visibility unchanged.
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        ' Bringing the status strip forward last puts it above GroupBox9 in the z-order.
        StatusStrip1.BringToFront()
    End Sub
    ''' <summary>
    ''' Follows the same steps as ToolStripButton5 with its own desk number, as do the buttons below
    ''' (desks 2, 3, 5, 6 and 7). Each first returns without doing anything when its flag field
    ''' holds "2".
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If uc103 = "2" Then
            Exit Sub
        End If
        desk = 2
        desktop()
        Label9.Text = comp_name
        Call chyuio()
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        StatusStrip1.BringToFront()
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If uc102 = "2" Then
            Exit Sub
        End If
        desk = 3
        desktop()
        Label9.Text = comp_name
        Call chyuio()
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        StatusStrip1.BringToFront()
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If uc113 = "2" Then
            Exit Sub
        End If
        desk = 5
        desktop()
        Label9.Text = comp_name
        Call chyuio()
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        StatusStrip1.BringToFront()
    End Sub
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If uc134 = "2" Then
            Exit Sub
        End If
        desk = 6
        desktop()
        Label9.Text = comp_name
        Call chyuio()
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        StatusStrip1.BringToFront()
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If uc152 = "2" Then
            Exit Sub
        End If
        desk = 7
        desktop()
        Label9.Text = comp_name
        Call chyuio()
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        StatusStrip1.BringToFront()
    End Sub
    ''' <summary>
    ''' Unlike the other desk buttons, this one returns when uc155 is "0" rather than "2". After
    ''' switching to desk 10 it also rebuilds the balance summary through tot_sho.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If uc155 = "0" Then
            Exit Sub
        End If
        desk = 10
        desktop()
        Label9.Text = comp_name
        Call chyuio()
        If demo1 = 1 Then ToolStripStatusLabel2.Text = tarkhname
        If demo1 = 1 Then
            GroupBox9.Visible = True
            GroupBox9.BringToFront()
        ElseIf demo1 = "0" Then
            GroupBox9.Visible = False
        End If
        tot_sho()
        StatusStrip1.BringToFront()
    End Sub
    ''' <summary>
    ''' Recomputes each tot_sho row. For the account in tot1 it stores the debit-minus-credit
    ''' balance of that account's table in tot2 and the treetable depo value in tot3, then reloads
    ''' the table into DataGrid3. Rows are read once into data_set77, so deleting or updating rows
    ''' in the database during the loop does not shift the indexes being walked.
    ''' </summary>
    Private Sub tot_sho()
        Try
            strSQL77 = "select * from tot_sho order by tot4"
            data_adapter77 = New SqlDataAdapter(strSQL77, CSUD)
            data_set77 = New DataSet
            data_adapter77.Fill(data_set77)
            ' An empty tot_sho gives k77 = -1, so the loop body never runs and only the reload
            ' below happens.
            k77 = data_set77.Tables(0).Rows.Count - 1
            For i = "0" To k77
                data_row77 = data_set77.Tables(0).Rows(i)
                to1 = data_row77.Item("tot1")
                ' A row with an empty account is deleted by its serial, and GoTo discard jumps
                ' straight to Next, so no lookup or update runs for it.
                If to1 = "" Then
                    delet_record3("tot_sho", "serial", data_row77.Item("serial"))
                    GoTo discard
                End If
                query76 = "select * from treetable where acom = @to1"
                data_adapter76 = New SqlDataAdapter(query76, CSUD)
                data_adapter76.SelectCommand.Parameters.AddWithValue("@to1", to1 & "")
                data_set76 = New DataSet
                data_adapter76.Fill(data_set76)
                kk76 = data_set76.Tables(0).Rows.Count - 1
                ' dp is taken from treetable only when it returns exactly one row for the account.
                dp = "0"
                If kk76 = "0" Then
                    data_row76 = data_set76.Tables(0).Rows(kk76)
                    dp = data_row76.Item("depo")
                End If
                ' The account name passes through Modify_table three times, and the result is used
                ' as the name of the table holding that account's entries.
                name1 = Modify_table(to1)
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)
                ' A failure reading that table, such as a missing table, is caught and treated as
                ' no rows. The account then gets a balance of 0 and the refresh of the other rows
                ' continues.
                Try
                    query76 = "select * from " & name1 & " "
                    data_adapter76 = New SqlDataAdapter(query76, CSUD)
                    data_set76 = New DataSet
                    data_adapter76.Fill(data_set76)
                    kk76 = data_set76.Tables(0).Rows.Count - 1
                Catch ex As Exception
                    kk76 = -1
                End Try
                If kk76 >= "0" Then
                    bd = "0"
                    bc = "0"
                    fa = "0"
                    ' Val reads the leading number of each debt and credit cell and gives 0 for
                    ' text or empty cells. With debts 100 and 50 and one credit of 30, bd is 150,
                    ' bc is 30 and fa is 120.
                    For ii = "0" To kk76
                        data_row76 = data_set76.Tables(0).Rows(ii)
                        bd = bd + Val(data_row76.Item("debt"))
                        bc = bc + Val(data_row76.Item("credit"))
                    Next ii
                    fa = bd - bc
                Else
                    fa = "0"
                End If
                ' The update matches on tot1, so every tot_sho row with the same account receives
                ' the same balance and depo.
                update_record7("tot_sho", fa, dp, to1)
discard:
            Next i
            ' The table is read again after the updates so the grid shows the new tot2 and tot3
            ' values without the deleted rows. DisplayResults3 runs before the grid is bound.
            strsql78 = "select * from tot_sho order by tot4"
            data_adapter78 = New SqlDataAdapter(strsql78, CSUD)
            data_set78 = New DataSet
            data_adapter78.Fill(data_set78)
            Call DisplayResults3()
            DataGrid3.DataSource = data_set78.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1276")
        End Try
    End Sub
    ''' <summary>
    ''' The end of the calendar selection is formatted as year/month/day text. That one string
    ''' drives the diary, the per-table bill counts and load_view, in that order.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        date3 = Format(MonthCalendar1.SelectionEnd, "yyyy/MM/dd")
        get_diary(date3)
        Call hrk_yamwea(date3)
        Call load_view(date3)
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Only t2 is a parameter; the table
    ''' and column names go into the SQL text as given. tot_sho uses it with serial to drop rows
    ''' that have no account.
    ''' </summary>
    Sub delet_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim str1 As String
            str1 = "delete from " & table_name & " where " & t1 & " = @t2"
            Dim insert_cmd1 As New SqlCommand(str1, oCmd.Connection)
            insert_cmd1.Parameters.AddWithValue("@t2", t2 & "")
            insert_cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1286")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Stores t1 in tot2 and t2 in tot3 on rows whose tot1 equals t3. tot_sho passes its numeric
    ''' balance as t1, and it is sent as a text parameter because the argument is declared String.
    ''' </summary>
    Sub update_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim str1 As String
            str1 = "update " & table_name & " set tot2 = @t1, tot3 = @t2 where tot1 = @t3"
            Dim insert_cmd1 As New SqlCommand(str1, oCmd.Connection)
            insert_cmd1.Parameters.AddWithValue("@t1", t1 & "")
            insert_cmd1.Parameters.AddWithValue("@t2", t2 & "")
            insert_cmd1.Parameters.AddWithValue("@t3", t3 & "")
            insert_cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1275")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim str1 As String
            str1 = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4 where " & t5 & " = @t6"
            Dim insert_cmd1 As New SqlCommand(str1, oCmd.Connection)
            insert_cmd1.Parameters.AddWithValue("@t2", t2 & "")
            insert_cmd1.Parameters.AddWithValue("@t4", t4 & "")
            insert_cmd1.Parameters.AddWithValue("@t6", t6 & "")
            insert_cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4366")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' One-column form of update_record8: sets column t1 to t2 on rows where column t3 equals t4.
    ''' </summary>
    Sub update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim str1 As String
            str1 = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            Dim insert_cmd1 As New SqlCommand(str1, oCmd.Connection)
            insert_cmd1.Parameters.AddWithValue("@t2", t2 & "")
            insert_cmd1.Parameters.AddWithValue("@t4", t4 & "")
            insert_cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4367")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets column t1 to t2 on every row of table_name, because the statement has no WHERE clause.
    ''' The command is built before the Try, so only opening the connection and executing are
    ''' covered by the error box.
    ''' </summary>
    Sub update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str1 As String
        str1 = "update " & table_name & " set " & t1 & " = @t2"
        Dim insert_cmd1 As New SqlCommand(str1, oCmd.Connection)
        insert_cmd1.Parameters.AddWithValue("@t2", t2 & "")
        Try
            oCmd.Connection.Open()
            insert_cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4132")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
