' Form90 code that writes, deletes and browses voucher rows in SQL Server, mainly drarador005,
' drarador003, daily and per-account tables whose names come from Modify_table. Each update_record
' and delet_record helper builds a parameterized command on oCmd.Connection, opens it, executes
' once, shows any error in a message box and closes the connection in Finally. delet_record is the
' one helper that replaces oCmd with a fresh connection on CSUD, and the others reuse that
' connection. Label26_Click prepares a blank new voucher, Label24_Click raises a delete
' confirmation, and Label29_Click carries out the delete and then calls after_del to reload the
' preceding voucher. The permission flags ugeta, ugetd, ugetu and ugetp disable the same label and
' menu pairs in several places.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar

Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates every row of table_name whose bkind equals t9, setting eight columns from t1 to t8.
    ''' Each Nothing argument is turned into an empty string by If(x, ""), so every parameter has a
    ''' value. table_name goes straight into the SQL text, so it must be a valid table identifier.
    ''' </summary>
    Public Sub update_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        Dim str_update As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount1 = @t3, declaration = @t4, dedate = @t5, mony = @t6, bname = @t7, brank = @t8 where bkind = @t9"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t9", If(t9, ""))
        Try
            ' Because the connection is closed in Finally, it ends up closed whether the command
            ' succeeds or fails. Errors are shown and not rethrown, so a caller cannot tell
            ' whether the row changed.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets tdate on rows whose serial equals t2. The integer is sent as its string form through
    ''' CStr, which leaves the conversion to SQL Server.
    ''' </summary>
    Public Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)
        Dim str_update As String = "update " & table_name & " set  tdate = @t1 where serial = @t2"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", CStr(t2))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub update_record3(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String)
        Dim str_update As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6 where " & t7 & " = @t8 and bkind = @t9"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", CStr(t1))
        cmd.Parameters.AddWithValue("@t2", CStr(t2))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", CStr(t8))
        cmd.Parameters.AddWithValue("@t9", If(t9, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rows are matched on serial alone, through the last argument t11, even though t12, t13 and
    ''' t14 come before it in the signature. Besides the voucher fields, gacount, bal1, bal2 and
    ''' brank are also rewritten.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Integer, ByVal t11 As Integer)
        Dim str_update As String = "update " & table_name & " set  debt = @t1, credit = @t2, acount = @t3, declaration = @t4, dedate = @t5, bnote = @t6, gacount = @t7, bal1 = @t12, bal2 = @t13, brank = @t14 where serial = @t11"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", CStr(t1))
        cmd.Parameters.AddWithValue("@t2", CStr(t2))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd.Parameters.AddWithValue("@t12", CStr(t12))
        cmd.Parameters.AddWithValue("@t13", CStr(t13))
        cmd.Parameters.AddWithValue("@t14", CStr(t14))
        cmd.Parameters.AddWithValue("@t11", CStr(t11))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' In demo mode, c_dem runs first against drarador005. If tajw then reads "d", GroupBox23 is
    ''' raised, Label21, Label24, Label25 and menu items 2, 4 and 7 are disabled, and the
    ''' confirmation never appears.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        If demo1 = 1 Then
            c_dem("drarador005")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If

        ' The confirmation panel GroupBox1 is brought forward with the prompt text followed by
        ' TextBox1's voucher number. Button17 is then selected, so the keyboard acts on it first.
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
        Label28.Text = "هل أنت متأكد من حذف السند" + TextBox1.Text
        Button17.Select()
    End Sub
    ''' <summary>
    ''' Creates a new oCmd and a new connection from CSUD on every call. Label29_Click calls this
    ''' helper before delet_record4, which then runs on that same connection. The column name t1 is
    ''' spliced into the WHERE text, and the value and bkind are bound as parameters.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str_update As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row where column t1 equals t2, with no bkind filter, using whatever connection
    ''' oCmd holds at the time.
    ''' </summary>
    Public Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim str_update As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2343")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same statement as delet_record4; only the message box title differs.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim str_update As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Narrows the delete further than delet_record by also requiring acount to equal t4.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim str_update As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3 and acount = @t4"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Prepares a new voucher. It disables the edit controls, takes the next number from
    ''' get_number, shows an empty grid for that number, and totals the balance of the account table
    ''' derived from get_box. It then loads any rows of kind "قبض قسط" under the new number, works
    ''' out the next history order, and reapplies the permission flags. Any exception shows a
    ''' message and leaves the already-disabled controls disabled.
    ''' </summary>
    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        Dim mySelectQuery As String
        Dim fieldName As String
        Dim sqlQuery As String
        Dim ds1 As DataSet
        Dim myConn As SqlConnection
        Dim da1 As SqlDataAdapter
        Dim num_rows1 As Integer
        Dim sqlQuery1 As String
        Dim dsq As DataSet
        Dim sqlQuery3 As String
        Dim ds3 As DataTable
        Dim da3 As SqlDataAdapter
        Dim dv As FieldInfo
        Dim dvu As FieldInfo


        Try
            If round_data = 2 Then
                Exit Sub
            End If
            first = 0
            Label21.Enabled = False
            Label25.Enabled = False
            Label24.Enabled = False
            Label26.Enabled = False
            Label37.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
            MenuItem8.Enabled = False
            DateTimePicker1.Value = new_date
            ' rsdnshow takes priority for ComboBox3, and an empty rsdnshow falls back to reselw.
            If rsdnshow = "" Then
                ComboBox3.Text = reselw
            Else
                ComboBox3.Text = rsdnshow
            End If
            get_number("drarador005")
            ' Setting lin to -1 means the For i = 0 To lin loop in Label29_Click runs zero times
            ' until after_del loads real rows.
            lin = -1
            TextBox1.Text = new_number + 1
            Label16.Enabled = False
            Label15.Enabled = True
            Label14.Enabled = False
            Label13.Enabled = True
            ' The loop below reads m_FieldInfos and the clause fields, so InitializeForm has to
            ' run before it.
            InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bnumber =  '" + Modify_num(new_number + 1) + "'", "", "")
            ' Every field is appended with a leading comma, and Substring(1) then drops the first
            ' one. For example, fields debt and credit with no display name give ",debt,credit",
            ' which becomes "select debt,credit". With no fields the string stays Nothing, and
            ' Substring throws into the Catch.
            For Each dv In m_FieldInfos
                mySelectQuery = mySelectQuery + "," + dv.DbName
                If dv.DbName <> dv.DisplayName Then
                    mySelectQuery = mySelectQuery + "as [" + dv.DisplayName + "]"
                End If
            Next
            mySelectQuery = "select " + mySelectQuery.Substring(1)

            sqlQuery = mySelectQuery + " " + m_FromClause + " " + m_JoinClause + " " + m_GroupBy + " " + m_OrderBy

            Dim myConn1 As New SqlConnection(m_ConnectString)
            myConn1.Open()
            ' The adapter is built from the connection string, so Fill opens and closes its own
            ' connection.
            data_adapter = New SqlDataAdapter(sqlQuery, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            myConn1.Close()
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            DateTimePicker1.Value = Now
            TextBox2.Text = ""
            ComboBox19.Text = ""
            TextBox3.Text = get_box
            ds1 = New DataSet
            ' The account table name is get_box passed through Modify_table three times in a row;
            ' Label29_Click derives its table names the same way.
            name1 = Modify_table(get_box)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            sqlQuery1 = "select * from " & name1
            myConn = New SqlConnection(CSUD)
            myConn.Open()
            da1 = New SqlDataAdapter(sqlQuery1, CSUD)
            dsq = New DataSet
            da1.Fill(dsq)
            myConn.Close()
            ' num_rows1 is the last row index and is -1 for an empty table, in which case the loop
            ' is skipped and balance stays 0.
            num_rows1 = dsq.Tables(0).Rows.Count - 1

            bd = 0
            bc = 0
            balance = 0
            ' Debits and credits are summed over all rows. For example, rows (100, 0) and (0, 40)
            ' give bd 100, bc 40 and balance 60.
            For i = 0 To num_rows1
                data_row = dsq.Tables(0).Rows(i)
                bd = bd + Val(data_row("debt"))
                bc = bc + Val(data_row("credit"))
            Next
            balance = bd - bc
            Label17.Text = "00.00"
            Label18.Text = "00.00"
            ' A positive balance is shown in Label18. Zero or negative balances are shown as a
            ' magnitude in Label17, so -25 displays as 25 there, and both use the count format.
            If balance > 0 Then
                Label18.Text = Format(balance, count)
            Else
                Label17.Text = Format(Math.Abs(balance), count)

            End If
            k = Val(TextBox1.Text.Trim)

            ' The second query reloads the grid with rows of kind "قبض قسط" under the new number
            ' k.
            InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط'  and drarador005.bnumber =  '" + Modify_num(k) + "'", "", "")
            Dim ds As New DataSet
            For Each dvu In m_FieldInfos
                fieldName = fieldName + "," + dvu.DbName
                If dvu.DbName <> dvu.DisplayName Then
                    fieldName = fieldName + "as [" + dvu.DisplayName + "]"
                End If
            Next
            fieldName = "select " + fieldName.Substring(1)

            sqlQuery3 = fieldName + " " + m_FromClause + " " + m_JoinClause + " " + m_GroupBy + " " + m_OrderBy

            Dim myConn2 As New SqlConnection(m_ConnectString)
            myConn2.Open()
            da3 = New SqlDataAdapter(sqlQuery3, m_ConnectString)
            da3.Fill(ds)
            myConn2.Close()
            DisplayResults()
            DataGrid1.DataSource = ds.Tables(0)
            ds3 = ds.Tables(0)
            DateTimePicker1.DataBindings.Clear()
            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0

            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            Label78.Text = user_name
            DomainUpDown1.Text = "1"
            ' Each flag equal to 0 disables one label and menu pair. demo = 1 also disables
            ' Label21 and MenuItem7. after_del and Label29_Click repeat the same block.
            If ugeta = 0 Or demo = 1 Then
                Label21.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ugetd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ugetu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ugetp = 0 Then
                Label37.Enabled = False
                MenuItem8.Enabled = False

            End If
            '--- CODE TO FILL DATAROW69 WITH ROW69 FROM DATATABLE69 ---
            query69 = "select top 1 * from history order by bar DESC"
            ' Because rows are sorted by bar descending with top 1, kk69 is 0 when history has
            ' rows and -1 when it is empty. orderz becomes the highest bar plus one, for example
            ' 41 gives 42, and an empty table gives 1.
            data_adapter69 = New SqlDataAdapter(query69, CSUD)
            data_set69 = New DataSet
            data_adapter69.Fill(data_set69)

            kk69 = data_set69.Tables(0).Rows.Count - 1
            If kk69 >= 0 Then
                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69.Item("bar")
                orderz = orderz + 1

            Else
                orderz = 1

            End If
            ComboBox11.Text = bas42
            ' The 1 is overwritten on the next line by orderz.
            TextBox8.Text = 1
            TextBox8.Text = orderz

            ' The text is converted to a number for the comparison. For voucher 1, Label15 and
            ' Label13 are disabled, and non-numeric text throws into the Catch.
            If TextBox1.Text.Trim <= 1 Then
                Label15.Enabled = False
                Label13.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2340")

        End Try
    End Sub


    ''' <summary>
    ''' Deletes voucher old_number of kind "قبض قسط" from the account tables named in grid column 1,
    ''' and from drarador005, drarador003, old_name's table and daily. It then steps back one number
    ''' and reloads the form.
    ''' </summary>
    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label29.Click
        Try
            Label1_MouseMove(sender, Nothing)
            f = DataGrid1.VisibleRowCount
            GroupBox1.Visible = False
            ProgressBar1.Value = 20
            ProgressBar1.Value = 60
            ' The loop runs over rows 0 to lin. The drarador005 and drarador003 deletes repeat
            ' with the same arguments on each pass, so only the first pass finds rows.
            For i = 0 To lin
                name1 = Modify_table(DataGrid1.Item(i, 1).ToString)
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)
                ' Account tables are matched on old_number as given, while drarador005 and
                ' drarador003 are matched on Modify_num(old_number).
                delet_record(name1, "bnumber", old_number, "قبض قسط")
                delet_record("drarador005", "bnumber", Modify_num(old_number), "قبض قسط")
                delet_record4("drarador003", "taa09", Modify_num(old_number))

            Next
            name2 = Modify_table(old_name)
            name2 = Modify_table(name2)
            name2 = Modify_table(name2)
            delet_record(name2, "bnumber", old_number, "قبض قسط")

            ' daily rows are matched by bkind text made from the kind plus the number, so number
            ' 12 gives "قبض قسط 12".
            delet_record1("daily", "bkind", "قبض قسط " & old_number)
            ' Moves to the previous voucher, so 12 becomes 11. Deleting voucher 1 would give 0,
            ' which is raised to 1.
            TextBox1.Text = Val(old_number) - 1
            If TextBox1.Text = 0 Then
                TextBox1.Text = 1
            End If
            after_del(TextBox1.Text)
            get_number("drarador005")

            ProgressBar1.Value = 90
            ' Label30_Click hides the confirmation panel and clears its prompt.
            Label30_Click(sender, e)

            If ugeta = 0 Or demo = 1 Then
                Label21.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ugetd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ugetu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ugetp = 0 Then
                Label37.Enabled = False
                MenuItem8.Enabled = False

            End If
            ProgressBar1.Value = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2341")
        End Try
    End Sub
    ''' <summary>
    ''' Loads voucher num1 of the installment kind into the grid and form fields and recomputes the
    ''' totals. It does this only when urank is at least the record's brank; otherwise the voucher
    ''' is cleared.
    ''' </summary>
    Private Sub after_del(ByVal num1 As Integer)
        Dim mySelectQuery As String
        Dim sql_query As String
        Dim dv As FieldInfo
        Dim hha As Decimal

        k = num1
        If k = h Then
            Label14.Enabled = False
            Label16.Enabled = False
        End If
        If k = s Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If
        InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط ' and drarador005.bnumber ='" + Modify_num(k) + "'", "", "")
        For Each dv In m_FieldInfos
            mySelectQuery = mySelectQuery + "," + dv.DbName
            If dv.DbName <> dv.DisplayName Then
                mySelectQuery = mySelectQuery + "as [" + dv.DisplayName + "]"
            End If
        Next
        mySelectQuery = "select " + mySelectQuery.Substring(1)

        sql_query = mySelectQuery + " " + m_FromClause + " " + m_JoinClause + " " + m_GroupBy + " " + m_OrderBy

        Dim myConn1 As New SqlConnection(m_ConnectString)
        myConn1.Open()
        data_adapter = New SqlDataAdapter(sql_query, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        myConn1.Close()
        Dim num_rows As Integer = data_set.Tables(0).Rows.Count - 1
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        ' These bindings copy bname and brank from the first row, so the rank check below can read
        ' DomainUpDown1.Text.
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        If ugeta = 0 Or demo = 1 Then
            Label21.Enabled = False
            MenuItem7.Enabled = False
        End If
        If ugetd = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If ugetu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ugetp = 0 Then
            Label37.Enabled = False
            MenuItem8.Enabled = False
        End If

        If urank >= DomainUpDown1.Text Then
            ' With no rows found, every edit action except Label26 is disabled. lin is set to -1
            ' so Label29_Click's loop is skipped, and the method returns before any field binding.
            If num_rows < 0 Then
                Label21.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label37.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True
                lin = -1
                Exit Sub
            End If

            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            ' The bindings only copy the first row's values into the controls. They are cleared at
            ' the end of the method, so the controls keep those values but are no longer tied to
            ' data_table.
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)


            If num_rows < 0 Then
                updat = 0
                Label37.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            ' car takes carde from the last row, at index num_rows.
            data_row = data_set.Tables(0).Rows(num_rows)
            car = data_row.Item("carde")
            ' ListBox4 and ListBox5 receive serial and acount in row order. lin is then set to the
            ' last index so Label29_Click visits every row.
            For i = 0 To num_rows
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next
            lin = num_rows
            f = DataGrid1.VisibleRowCount
            c = 0


            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ' Column 0 of each grid row is summed, with Val turning blank text into 0, and the
            ' total is shown in Label9.
            For i = 0 To num_rows
                c = c + Val(DataGrid1.Item(i, 0).ToString)

            Next
            Label9.Text = Format(c, count)

            ' The starting balance is bal1 when it is nonzero, otherwise minus bal2. For example,
            ' Label18 "0" and Label17 "40" give -40, and with a column total of 100 the result is
            ' -140, so Label12 shows 140. Label18 "250" with the same total puts 150 in Label11,
            ' and a result of 0 leaves both at "00.00".
            If Label18.Text = 0 Then
                hha = -Val(Label17.Text)
            Else
                hha = Label18.Text
            End If
            balance = hha

            hh = balance - c
            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If

            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
        Else
            ' When the user's rank is below the record's brank, clear_voucher runs and nothing is
            ' displayed.
            clear_voucher()
        End If
    End Sub

    ''' <summary>
    ''' Cancels the delete by hiding GroupBox1 and clearing the prompt; Label29_Click also calls it
    ''' once the delete finishes.
    ''' </summary>
    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        Label1_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
        Label28.Text = ""
    End Sub
    ''' <summary>
    ''' Closes GroupBox2, empties TextBox4 to TextBox6, and re-enables Label21 and MenuItem7 while
    ''' leaving MenuItem3 disabled.
    ''' </summary>
    Private Sub Label36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label36.Click
        Label46_MouseMove(sender, Nothing)
        TextBox6.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        Label21.Enabled = True
        MenuItem3.Enabled = False
        MenuItem7.Enabled = True
        GroupBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Copies the chosen entry into TextBox5, hands it to sfraction together with TextBox6, and
    ''' hides the list. With no selection, TextBox5 becomes empty.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick

        Dim selected_search As String
        selected_search = ListBox3.SelectedItem
        TextBox5.Text = selected_search
        sfraction(TextBox5.Text, TextBox6.Text)
        ListBox3.Visible = False
    End Sub

    ''' <summary>
    ''' On focus the first entry is preselected. If it is the only entry, it is accepted at once,
    ''' just as a double click would accept it.
    ''' </summary>
    Private Sub ListBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        If ListBox3.Items.Count >= 1 Then

            ListBox3.SetSelected(0, True)
            If ListBox3.Items.Count = 1 Then
                ListBox3.SetSelected(0, True)
                TextBox5.Text = ListBox3.SelectedItem
                sfraction(TextBox5.Text, TextBox6.Text)
                ListBox3.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape (27) hides the list, and Enter (13) reuses the double-click handler to accept the
    ''' selection.
    ''' </summary>
    Private Sub ListBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox3.Visible = False
        End If
        If e.KeyChar = Chr(13) Then
            ListBox3_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Sets acoex to 1 when no treetable row has acom equal to the given name. The flag is never
    ''' reset here, so a caller must clear acoex before each check for the result to reflect only
    ''' this call.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim data_set2 As New DataSet
        Dim sql_query2 As String = "select * from treetable where acom = @acom"
        Dim myconn2 As New SqlConnection(CSUD)
        Dim data_adapter2 As New SqlDataAdapter(sql_query2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        If data_set2.Tables(0).Rows.Count - 1 < 0 Then
            acoex = 1

        End If
    End Sub
End Class
