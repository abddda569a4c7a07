' Handles account and cost-centre creation for the form, plus the search-panel and receipt-prompt
' buttons. Label35 opens the GroupBox8 prompt. Label60 then clears the nu and na flags, lets
' namenum set them against treetable, and stops if either is set. Otherwise it builds the acom
' text and a ledger table name, then calls insert_table and insert_record8 in that order. mklfa
' adds the name typed in ComboBox19 to the mklfa table when no active row has it, and reloads the
' combo. Each database helper opens its own connection on CSUD and shows failures in a message box
' instead of throwing, so the caller's next step still runs.
Imports System.Data.SqlClient

Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OK of the new-account panel GroupBox2: asks in GroupBox8, whose Label60 adds the account,
    ''' as in the payment voucher (Form6).
    ''' </summary>
    Private Sub Label35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label35.Click
        Label46_MouseMove(sender, Nothing)
        GroupBox8.Visible = True
        GroupBox8.BringToFront()
        ' Focus goes to Button3 so the keyboard answer lands on the GroupBox8 prompt, not on the
        ' panel behind it.
        Button3.Select()
    End Sub

    ''' <summary>
    ''' Adds the account of the new-account panel GroupBox2 (number TextBox6, name TextBox4, parent
    ''' TextBox5) to treetable with its own ledger table, as Form6 does. namenum stops on a used
    ''' number or name (GroupBox5); sfraction gives the code and level under the parent.
    ''' </summary>
    Private Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click
        Label62_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
        Try
            ' namenum only ever sets these flags to 1 and never clears them, so they must be reset
            ' before each check; without this, one earlier duplicate would block every later add.
            nu = 0
            na = 0
            namenum(TextBox6.Text.Trim, TextBox4.Text.Trim)
            ' namenum has already shown GroupBox5 with its message, so this only stops. A used
            ' number and a used name each stop the add on their own.
            If nu = 1 Or na = 1 Then
                Exit Sub
            End If
            ' Runs before the insert because insert_record8 below is passed form-level values (en,
            ' des, level1, fi and the rest) that this method does not set itself.
            sfraction(TextBox5.Text.Trim, TextBox6.Text.Trim)
            ' The date is stored as zero-padded year/month/day text, so text order matches date
            ' order.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' acom is the name, two spaces, a hyphen and the number: name "Cash" with number "101"
            ' gives "Cash  -101".
            Dim new_acom As String = TextBox4.Text.Trim & "  -" & TextBox6.Text.Trim
            ' Modify_table is applied three times in a row, each pass taking the previous result;
            ' the final name1 is the name of the new ledger table.
            name1 = Modify_table(new_acom)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' The ledger table is created before the treetable row that refers to it.
            insert_table(name1)
            ' The insert has no column list, so the 54 values must match treetable's columns in
            ' order. em2 fills two neighbouring columns, 0 is the integer t8, and the trailing
            ' empty strings fill the remaining text columns.
            insert_record8("treetable", TextBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, en, new_acom, des, level1, date1, 0, fi, em1, em2, em2, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, depo, fkin, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' Reached only if nothing above threw; a failing insert shows its own message inside
            ' the helper and does not reach the Catch below.
            Label36_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1724")
        End Try
    End Sub

    ''' <summary>
    ''' Yes of the GroupBox6 prompt: the new receipt is posted by Label55, which gives it its
    ''' history number, then a blank one follows.
    ''' </summary>
    Private Sub Label51_Click(sender As Object, e As EventArgs) Handles Label51.Click
        Try
            Label53_MouseMove(sender, Nothing)
            GroupBox6.Visible = False
            ' Val reads the leading number of the text, so "12a" gives 12 and text with no leading
            ' digits gives 0.
            old_number = Val(TextBox1.Text.Trim)
            old_name = TextBox3.Text
            Label55_Click(sender, e)
            updat = 0
            Label26_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1986")
        End Try
    End Sub

    ''' <summary>
    ''' Search panel GroupBox3: Label42 takes the chosen account, Label43 closes the panel and
    ''' clears the line, Label41 opens the new-account panel GroupBox2.
    ''' </summary>
    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        Label47_MouseMove(sender, Nothing)
        ' The button reuses the list's double-click handler, so both take the same path for the
        ' chosen account.
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
        Label47_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        ' CurrentCell must exist here. The current row's number cell is set to 0 and its name cell
        ' emptied, then the cursor goes back to column 0 for a new entry.
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(row, 0) = 0
        DataGrid1.Item(row, 1) = ""
        DataGrid1.CurrentCell = New DataGridCell(row, 0)
    End Sub

    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click
        Label47_MouseMove(sender, Nothing)
        ' Label21 and MenuItem7 stay disabled while the new-account panel is open.
        Label21.Enabled = False
        MenuItem7.Enabled = False
        GroupBox3.Visible = False
        GroupBox2.Visible = True
        TextBox6.Focus()
    End Sub

    ''' <summary>
    ''' Adds the cost-centre name typed in ComboBox19 to mklfa when no active row (mklfa8 = 1) has
    ''' it, then reloads the combo. An empty name or an existing active name changes nothing.
    ''' </summary>
    Public Sub mklfa()
        Dim nm, nn3, qi As String
        Try
            nm = ComboBox19.Text.Trim
            If nm = "" Then
                Exit Sub
            End If
            query20 = "select * from mklfa where mklfa2 = @nm and mklfa8 =1"
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@nm", nm)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            ' kk20 is the last row index, so -1 means no active row has this name.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' Sorting by length and then by text orders numeric codes by value: "9" comes
                ' before "10". The last row therefore holds the largest mklfa4 code.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' The new id is one past the mklfa1 of that last row: a row with mklfa1 12
                    ' gives qi "13".
                    qi = CStr(data_row1("mklfa1") + 1)
                Else
                    ' Assigning the integer 1 to the String qi stores "1".
                    qi = 1
                End If
                ' qi is text, so VB converts it for these numeric comparisons. From 1000 up, nn3
                ' is qi as it is.
                If qi <= 9 Then
                    ' Codes are padded to three digits: qi 7 gives "007", qi 42 gives "042", and
                    ' qi 150 stays "150".
                    nn3 = "00" & qi
                ElseIf qi <= 99 Then
                    nn3 = "0" & qi
                Else
                    nn3 = qi
                End If
                ' With the table's columns in order, "1" lands in mklfa3 and nn3 in mklfa4,
                ' matching the code query above, and the eighth value "1" is mklfa8. The new row
                ' is therefore found by the active-name query. The integer 1 becomes the text "1".
                insert_record101("mklfa", qi, nm, "1", nn3, "0", "", 1, "1", "", "")
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet()
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' The blank first entry is added only when at least one active row comes back; an
                ' empty result leaves the combo empty.
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))

                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1918")
        End Try
    End Sub

    ''' <summary>
    ''' Loads every treetable row and checks each one for the number and the name separately, so one
    ''' row can set both flags. A later match overwrites Label49, so the message names the last
    ''' matching account. On an exception the flags keep whatever was set before it.
    ''' </summary>
    Sub namenum(ByVal anumber As String, ByVal aname As String)
        Try


            Dim query As String
            query = "select * from treetable"
            Dim data_set As New DataSet
            Dim data_adapter As SqlClient.SqlDataAdapter


            data_adapter = New SqlClient.SqlDataAdapter(query, CSUD)
            ' Mapping the default "Table" name lets the loop below read Tables("treetable").
            data_adapter.TableMappings.Add("Table", "treetable")
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim p As Integer
            For p = 0 To data_set.Tables("treetable").Rows.Count - 1
                data_row = data_set.Tables("treetable").Rows(p)
                If data_row("anumber") = anumber Then
                    Label49.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    nu = 1
                End If
                ' Only the stored name is trimmed before comparing; the number is compared as
                ' stored.
                If data_row("aname").ToString.Trim = aname Then
                    Label49.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    na = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4131")
        End Try
    End Sub

    ''' <summary>
    ''' table_name goes into the SQL text unquoted, so it must be a name SQL Server accepts as it
    ''' stands. If the table already exists, the error is shown in the message box and the method
    ''' returns normally.
    ''' </summary>
    Sub insert_table(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' oCmd only carries the connection; the statement runs through msg on that same
        ' connection.
        Dim msg As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            msg.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            msg.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1728")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The parameter list is not in numeric order: t22 comes seventh and t23/t24 follow t21. The
    ''' values array keeps the declared order, so call position decides the column.
    ''' </summary>
    Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim msg As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The integer arguments are turned into text with CStr and sent as strings like every
            ' other value.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim names As New List(Of String)
            For p As Integer = 0 To values.Length - 1
                names.Add("@p" & p)
                ' Parameters are named @p0 to @p53 by position, and Nothing becomes an empty
                ' string.
                msg.Parameters.AddWithValue("@p" & p, If(values(p), ""))
            Next
            msg.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            msg.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4107")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The ten-value insert mklfa uses for a new cost centre, as in Form14; the six-value one in
    ''' Form90.5 serves its own callers.
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        Dim names As New List(Of String)
        For k As Integer = 0 To values.Length - 1
            names.Add("@p" & k)
        Next
        ' Same positional pattern as insert_record8: ten values named @p0 to @p9, no column list,
        ' and the command is built before the connection opens.
        Dim sql As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim oCmdd As New SqlClient.SqlCommand(sql, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            oCmdd.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1917")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
End Class
