' Saves edits to a journal voucher shown in DataGrid1 and asks for confirmation before deleting or
' editing it, with the small SQL helpers those steps use. Label24_Click and Label25_Click run the
' same demo gate and then show a confirmation box. Label55_Click hides the GroupBox7 box from
' Label25_Click, checks each grid line against limits read from treetable, then deletes the
' voucher's stored rows and writes the grid back as new rows. The insert, delete and update
' helpers share the form's oCmd field: insert_record6 assigns it a fresh connection from CSUD, and
' the other helpers reuse oCmd.Connection, so a connection must be set before they run. Each
' helper opens the connection for one statement, closes it in Finally and reports errors in a
' message box instead of throwing.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data
Imports System.Drawing.Printing

Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one three-value row with no column list, so the values fill the table's columns in
    ''' their declared order. A Nothing argument is stored as an empty string. table_name goes into
    ''' the SQL text as it is, so it must be a plain table name. It also replaces oCmd with a new
    ''' command on a new connection from CSUD, which the other helpers then reuse.
    ''' </summary>
    Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String = "insert into " & table_name & " values ( @t1, @t2, @t3)"
        Dim s_cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        s_cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        s_cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        s_cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            s_cmd.ExecuteNonQuery()
        Catch err As Exception
            ' A failed open or insert is only shown to the user, and the caller gets no signal.
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Delete button. After the demo gate it shows the confirmation in GroupBox1, appends the
    ''' voucher number from TextBox1 to the question and puts focus on Button17.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        ' In demo mode c_dem is called for bond4. If tajw is then "d", GroupBox23 is brought up,
        ' the action labels and menu items are disabled and no confirmation is shown.
        If demo1 = 1 Then
            c_dem("bond4")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If


        GroupBox1.Visible = True
        Label37.Text = "هل أنت متأكد من حذف السند" + TextBox1.Text
        Button17.Select()

    End Sub

    ''' <summary>
    ''' Deletes rows whose column t1 equals t2 and whose bkind equals t3, and returns True once the
    ''' statement runs. On any error it shows the message and ends without a Return, so it yields
    ''' False, the Boolean default. Label55_Click relies on that False to stop. It uses
    ''' oCmd.Connection, so oCmd must already hold one, and table_name and t1 go into the SQL text
    ''' unquoted.
    ''' </summary>
    Function delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String) As Boolean
        Dim strale As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind= @t3"
        Dim s_cmd3 As New SqlClient.SqlCommand(strale, oCmd.Connection)
        s_cmd3.Parameters.AddWithValue("@t2", If(t2, ""))
        s_cmd3.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            'Connection to server
            oCmd.Connection.Open()
            'delete  record from delete server
            s_cmd3.ExecuteNonQuery()
            Return True
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            'close the connection
            oCmd.Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Works like delet_record but matches only column t1 against t2, with no bkind filter.
    ''' Label55_Click uses it to clear the voucher's daily rows by their combined bkind text.
    ''' </summary>
    Function delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String) As Boolean
        Dim strale As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim s_cmd3 As New SqlClient.SqlCommand(strale, oCmd.Connection)
        s_cmd3.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            'Connection to server
            oCmd.Connection.Open()
            'delete  record from delete server
            s_cmd3.ExecuteNonQuery()
            Return True
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            'close the connection
            oCmd.Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Narrower delete that also requires acount to equal t4. As a Sub it gives the caller no
    ''' success flag, so a failure shows only in the message box.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim strale As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3 and acount = @t4"
        Dim s_cmd3 As New SqlClient.SqlCommand(strale, oCmd.Connection)
        s_cmd3.Parameters.AddWithValue("@t2", If(t2, ""))
        s_cmd3.Parameters.AddWithValue("@t3", If(t3, ""))
        s_cmd3.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            'Connection to server
            oCmd.Connection.Open()
            'delete  record from delete server
            s_cmd3.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            'close the connection
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Confirm step of an edit. It checks every grid line against its limits, and only when none is
    ''' exceeded replaces the stored voucher old_number with the grid contents. A failed check shows
    ''' GroupBox10 with the figures and returns before anything is deleted, so the stored voucher
    ''' stays as it was.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        ' A synthetic MouseEventArgs lets the Label56_MouseMove handler run as if the mouse had
        ' moved.
        Dim e1 As New MouseEventArgs(New MouseButtons, 1, 1, 1, 1)
        Call Label56_MouseMove(sender, e1)
        GroupBox7.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20
        ' The picker date is formatted as yyyy/MM/dd text, the form in which date1 is written with
        ' every new row.
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        kin = 2
        ProgressBar1.Value = 40
        ListBox6.Items.Clear()
        Dim nci As Integer
        Dim nal As String
        ' The table name comes from passing old_name through modify_table three times. The same
        ' triple call recurs for every account name below.
        nal = Modify_table(old_name)
        nal = modify_table(nal)
        nal = modify_table(nal)
        ' old_number goes into the query text directly, so it must be numeric text.
        strSQL = "select * from " & nal & " where bkind = '" & "يومية " & "' and bnumber = " & old_number
        data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        Dim dalla, crd, d1, c1, s5, s6 As Decimal
        Dim lis As Integer
        ' Serials of the voucher's current rows are collected in ListBox6.
        For lis = 0 To data_set.Tables(0).Rows.Count - 1
            data_row = data_set.Tables(0).Rows(lis)
            ListBox6.Items.Add(data_row("serial"))
        Next

        ListBox9.Items.Clear()
        ProgressBar1.Value = 60
        ' Probes row lin. If that row cannot be read, lin is lowered by one so each loop from 0 to
        ' lin touches only readable rows.
        Try
            DataGrid1.Item(lin, 2).ToString()
        Catch ee As Exception
            lin = lin - 1
        End Try
        ' First pass. For each grid line, the account in column 4 is looked up in treetable and
        ' its depo and credeb values are appended to ListBox9. That places each line's pair at
        ' indexes 2*i and 2*i+1.
        For i = 0 To lin
            nal = DataGrid1.Item(i, 4).ToString()
            strSQL = "select * from treetable where acom = @acom"

            Dim data_set As New DataSet
            Try
                Dim data_adapter As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", nal)
                data_adapter.TableMappings.Add("Table", "treetable")
                data_set = New DataSet
                data_adapter.Fill(data_set)
                nci = data_set.Tables("treetable").Rows.Count - 1
                For j = 0 To nci
                    Dim data_row As DataRow = data_set.Tables("treetable").Rows(j)
                    ListBox9.Items.Add(data_row("depo"))
                    ListBox9.Items.Add(data_row("credeb"))
                Next

            Catch ex As Exception
                ' A lookup failure aborts the whole save before anything is changed.
                MessageBox.Show(ex.Message)
                ProgressBar1.Visible = False
                Exit Sub
            End Try
            Do While ListBox9.Items.Count < 2 * (i + 1)
                ListBox9.Items.Add(0)
            Loop
        Next

        ' Second pass. Each line's account table is read in full, and its balance c1 is total debt
        ' minus total credit.
        For i = 0 To lin
            nal = modify_table(DataGrid1.Item(i, 4).ToString())
            nal = modify_table(nal)
            nal = modify_table(nal)
            strSQL = "select * from " & nal
            Dim data_set As New DataSet
            Try
                Dim data_adapter As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                ' The mapping name treetable only names the filled DataTable here; the rows come
                ' from the account table nal.
                data_adapter.TableMappings.Add("Table", "treetable")
                data_set = New DataSet
                data_adapter.Fill(data_set)
                nci = data_set.Tables("treetable").Rows.Count - 1
                crd = 0
                d1 = 0
                For j = 0 To nci
                    Dim data_row As DataRow = data_set.Tables("treetable").Rows(j)
                    crd = crd + data_row("credit")
                    d1 = d1 + data_row("debt")

                Next
                c1 = d1 - crd
                ' s6 is the line's limit (depo). Zero means no limit, so the line is skipped.
                s6 = ListBox9.Items.Item(2 * i)
                If s6 = 0 Then
                    Continue For
                End If
                ProgressBar1.Value = 75
                Label63.Text = "تجاهل وتعديل"
                ' With credeb 1 the signed new balance is compared with the limit, and with credeb
                ' 2 its absolute value is. The new balance subtracts column 1 when column 0 is
                ' zero and otherwise adds column 0. Example: c1 = 500, column 0 = 0 and column 1 =
                ' 200 give dalla = 300. With s6 = 250 it is over by 50, which Label68 shows.
                If ListBox9.Items.Item(2 * i + 1) = 1 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        s5 = DataGrid1.Item(i, 1)
                        dalla = c1 - s5
                    Else
                        s5 = DataGrid1.Item(i, 0)
                        dalla = c1 + s5
                    End If
                    ' Showing GroupBox10 and returning here stops the save at the first line over
                    ' its limit.
                    If dalla > s6 Then
                        Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString() & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = CStr(s6)
                        Label70.Text = CStr(c1)
                        Label69.Text = dalla
                        Label68.Text = dalla - s6
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                Else
                    If ListBox9.Items.Item(2 * i + 1) = 2 Then
                        If DataGrid1.Item(i, 0) = 0 Then
                            s5 = DataGrid1.Item(i, 1)
                            dalla = c1 - s5
                        Else
                            s5 = DataGrid1.Item(i, 0)
                            dalla = c1 + s5
                        End If
                        ' Under credeb 2 the shown balances are absolute values too, so Label68 is
                        ' the excess of the absolute balance over the limit.
                        If Math.Abs(dalla) > s6 Then

                            Label73.Text = " حساب " & DataGrid1.Item(i, 1).ToString() & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = CStr(s6)
                            Label70.Text = CStr(Math.Abs(c1))
                            Label69.Text = CStr(Math.Abs(dalla))
                            Label68.Text = CStr(Math.Abs(dalla) - s6)
                            GroupBox10.Visible = True
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
Lisa:
                MessageBox.Show(ex.Message)
                ProgressBar1.Visible = False
                Exit Sub
            End Try
        Next

        ' Third check, against the voucher's own account in TextBox3. The same formula and sign
        ' rules run, with gkin in place of credeb, the balance field in place of c1 and gdep as
        ' the limit; a zero gdep skips the check. Each line is checked against the same starting
        ' balance, not a running total.
        If gdep <> 0 Then
            For i = 0 To lin
                If gkin = 1 Then
                    If DataGrid1.Item(i, 0) = 0 Then
                        s5 = DataGrid1.Item(i, 1)
                        dalla = balance - s5
                    Else
                        s5 = DataGrid1.Item(i, 0)
                        dalla = balance + s5
                    End If
                    If dalla > gdep Then
                        Label73.Text = " حساب " & TextBox3.Text.Trim() & "  قد تجاوز اعتماده المخصص"
                        Label71.Text = gdep
                        Label70.Text = balance
                        Label69.Text = dalla
                        Label68.Text = dalla - gdep
                        GroupBox10.Visible = True
                        ProgressBar1.Value = 90
                        ProgressBar1.Visible = False
                        Button1.Select()
                        Exit Sub
                    End If
                Else
                    If gkin = 2 Then
                        If DataGrid1.Item(i, 0) = 0 Then
                            s5 = DataGrid1.Item(i, 1)
                            dalla = balance - s5
                        Else
                            s5 = DataGrid1.Item(i, 0)
                            dalla = balance + s5
                        End If
                        If Math.Abs(dalla) > gdep Then

                            Label73.Text = " حساب " & TextBox3.Text.Trim() & "  قد تجاوز اعتماده المخصص"
                            Label71.Text = gdep
                            Label70.Text = Math.Abs(balance)
                            Label69.Text = Math.Abs(dalla)
                            Label68.Text = Math.Abs(dalla) - gdep
                            GroupBox10.Visible = True
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()
                            Exit Sub
                        End If

                    End If

                End If
            Next
        End If

20:
        ' Delete phase, reached only when no limit was exceeded.
        ProgressBar1.Value = 40
        For i = 0 To ListBox5.Items.Count - 1
            name1 = modify_table(ListBox5.Items(i))
            name1 = modify_table(name1)
            name1 = modify_table(name1)

            nal = Modify_table(old_name)
            nal = modify_table(nal)
            nal = modify_table(nal)
            ' AndAlso stops at the first delete that returns False, and the save then ends,
            ' leaving any rows already deleted in this pass deleted. The bond4 delete matches on
            ' modify_num of old_number rather than old_number itself.
            If Not (delet_record(nal, "bnumber", old_number, "يومية") AndAlso
                    delet_record(name1, "bnumber", old_number, "يومية") AndAlso
                    delet_record("bond4", "bnumber", modify_num(old_number), "يومية")) Then
                ProgressBar1.Visible = False
                Exit Sub
            End If
        Next
        ' Daily rows store the kind text and the voucher number joined by a space in bkind, so
        ' they are matched by that combined string.
        If Not delet_record1("daily", "bkind", "يومية " & old_number) Then
            ProgressBar1.Visible = False
            Exit Sub
        End If


        ProgressBar1.Value = 80
        ' Rebuild phase. Each grid line is written to bond4, to its own account table (column 4)
        ' and to the TextBox3 account table, plus two daily rows.
        For i = 0 To lin

            name1 = modify_table(DataGrid1.Item(i, 4).ToString())
            name1 = modify_table(name1)
            name1 = modify_table(name1)
            nal = modify_table(TextBox3.Text.Trim())
            nal = modify_table(nal)
            nal = modify_table(nal)
            insert_record1("bond4", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5).ToString(), date1, modify_num(old_number), "يومية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, orderz, ComboBox19.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' The line's account gets columns 1 and 0 in swapped order, while the TextBox3 account
            ' on the next call gets them in grid order. That records each line on both sides of
            ' the entry.
            insert_record(name1, DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), DataGrid1.Item(i, 5).ToString(), date1, old_number, "يومية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            insert_record(nal, DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim(), DataGrid1.Item(i, 5).ToString(), date1, old_number, "يومية", TextBox2.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' The two daily rows repeat the same swap, one for the line's account and one for the
            ' TextBox3 account.
            insert_record5("daily", DataGrid1.Item(i, 1), DataGrid1.Item(i, 0), DataGrid1.Item(i, 4), TextBox2.Text, date1, "يومية " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            insert_record5("daily", DataGrid1.Item(i, 0), DataGrid1.Item(i, 1), TextBox3.Text.Trim(), TextBox2.Text, date1, "يومية " & old_number, " ", Label78.Text, DomainUpDown1.Text, car, orderz, 0, 0, 0, ComboBox19.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        Next
        ProgressBar1.Value = 50
        ' get_newlists is given old_number, so the voucher keeps its number after the edit.
        get_newlists(old_number)
        ProgressBar1.Value = 90
        ProgressBar1.Visible = False
        ' Label54_Click is called with this handler's own sender and event args.
        Label54_Click(sender, e)
        ' Permission flags are applied again: a zero flag disables the matching label and menu
        ' item. Label20 and MenuItem7 are also disabled when demo is 1.
        If udailya = 0 Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If

        If udailyd = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If

        If udailyu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If udailyp = 0 Then
            Label48.Enabled = False
            MenuItem8.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Edit button. It runs the same demo gate as Label24_Click, then shows the save confirmation
    ''' in GroupBox7 with focus on Button5. Label55_Click is the handler that hides this box and
    ''' performs the save.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        If demo1 = 1 Then
            c_dem("bond4")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If


        GroupBox7.Visible = True
        Label57.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        Button5.Select()
    End Sub

    ''' <summary>
    ''' Updates rows in table_name matched by key column t7 = t8, bkind = t9 and serial = t10,
    ''' setting amounts, account, declaration, date and note. The decimals and t8 are passed as
    ''' text, so the server converts them to the column types. It uses oCmd.Connection like the
    ''' delete helpers.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As Integer)
        Dim str As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6 where " & t7 & " = @t8 and bkind = @t9 and serial = @t10"
        Dim s_cmd1 As New SqlClient.SqlCommand(str, oCmd.Connection)
        s_cmd1.Parameters.AddWithValue("@t1", CStr(t1))
        s_cmd1.Parameters.AddWithValue("@t2", CStr(t2))
        s_cmd1.Parameters.AddWithValue("@t3", If(t3, ""))
        s_cmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        s_cmd1.Parameters.AddWithValue("@t5", If(t5, ""))
        s_cmd1.Parameters.AddWithValue("@t6", If(t6, ""))
        s_cmd1.Parameters.AddWithValue("@t8", CStr(t8))
        s_cmd1.Parameters.AddWithValue("@t9", If(t9, ""))
        s_cmd1.Parameters.AddWithValue("@t10", t10)
        Try
            'Connection to server
            oCmd.Connection.Open()
            'Updateing  record from update server
            s_cmd1.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            'close connection
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Wider update that also sets gacount, bal1, bal2 and brank, and matches on serial alone. The
    ''' parameter names do not follow the argument order: t12 and t13 fill bal1 and bal2, t14 fills
    ''' brank and t11 is the serial key.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As Integer, ByVal t11 As Integer)
        Dim str As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6, gacount = @t7, bal1 = @t12, bal2 = @t13, brank = @t14 where serial = @t11"
        Dim s_cmd1 As New SqlClient.SqlCommand(str, oCmd.Connection)
        s_cmd1.Parameters.AddWithValue("@t1", CStr(t1))
        s_cmd1.Parameters.AddWithValue("@t2", CStr(t2))
        s_cmd1.Parameters.AddWithValue("@t3", If(t3, ""))
        s_cmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        s_cmd1.Parameters.AddWithValue("@t5", If(t5, ""))
        s_cmd1.Parameters.AddWithValue("@t6", If(t6, ""))
        s_cmd1.Parameters.AddWithValue("@t7", If(t7, ""))
        s_cmd1.Parameters.AddWithValue("@t12", If(t12, ""))
        s_cmd1.Parameters.AddWithValue("@t13", If(t13, ""))
        s_cmd1.Parameters.AddWithValue("@t14", CStr(t14))
        s_cmd1.Parameters.AddWithValue("@t11", CStr(t11))
        Try
            'Connection to server
            oCmd.Connection.Open()
            'Updateing  record from update server
            s_cmd1.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            'close connection
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
