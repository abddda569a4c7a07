' Holds the form's database writers and the reset logic behind its New button. Each update or
' insert method opens its own SqlConnection from CSUD, binds each value as a parameter with
' Nothing turned into an empty string, and runs one statement. Each reports any error in a message
' box under its own code and closes the connection in Finally, so callers get no result or
' exception back. update_stor_mat and update_stor_mat1 read the rows whose place or s_house equals
' an old value and pass each serial to update_record5 or update_record9, one connection per row.
' ToolStripButton6_Click clears whichever page takes focus, and most pages go through new_mat,
' which reloads counts and the store list, fills the grids with blank rows and restores default
' texts on the item page.
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    Public Sub update_record26(table_name As String, t1 As String, t2 As String, t3 As String)

        ' oCmd only holds the connection. The statement runs through odbC, which shares that
        ' connection, and the Finally block closes it through oCmd, so the two must keep pointing
        ' at the same connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        ' Sets mprime and mfraction on the row whose serial is t3. The table name is joined into
        ' the text because a SQL parameter cannot name a table.
        strSQL = "update " & table_name & " set mprime = @t1 , mfraction = @t2 where serial = @t3"
        Dim odbC As SqlClient.SqlCommand
        odbC = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' If(t1, "") sends an empty string when the argument is Nothing. AddWithValue given
        ' Nothing would leave the parameter without a value and the command would fail.
        odbC.Parameters.AddWithValue("@t1", If(t1, ""))
        odbC.Parameters.AddWithValue("@t2", If(t2, ""))
        odbC.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            ' The affected-row count is discarded, so a serial that matches no row passes without
            ' any message.
            odbC.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown rather than rethrown, so the caller carries on as if the update
            ' succeeded.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2101")
        Finally
            ' Runs after success and failure alike, and closing a connection whose Open failed
            ' raises no error.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Moves every row whose place equals old to new_s in the table resolved from mat_n. Rows are
    ''' read ordered by bdate then orderz and updated one by one in that order through
    ''' update_record5, each on its own connection, with no transaction around them.
    ''' </summary>
    Public Sub update_stor_mat(mat_n As String, old As String, new_s As String)
        Try
            Dim strSQL As String
            Dim table_n As String
            Dim data_adapte As SqlClient.SqlDataAdapter
            Dim data_set As DataSet = New DataSet
            ' The name passes through Modify_table three times, each pass taking the previous
            ' result. The final name is used both for the select and for every update.
            table_n = Modify_table(mat_n)
            table_n = Modify_table(table_n)
            table_n = Modify_table(table_n)
            strSQL = "select * from " & table_n & " where place = @old order by bdate ,orderz"
            data_adapte = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            ' old is bound as a parameter, and Nothing becomes an empty string, which selects only
            ' rows whose place is empty.
            data_adapte.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet
            data_adapte.Fill(data_set)
            Dim kk As Integer
            kk = data_set.Tables(0).Rows.Count - 1
            ' No matching rows means a return before any update. Example: 4 rows give kk = 3, so
            ' the loop runs for ss = 0 to 3.
            If kk < 0 Then Exit Sub
            Dim ss As Integer
            Dim srror As Integer
            For ss = 0 To kk
                ' serial is converted to Integer. A value that won't convert throws, ends the loop
                ' and lands in the A1023 handler, while the rows before it stay moved.
                srror = data_set.Tables(0).Rows(ss).Item("serial")
                ' A failure inside update_record5 is shown there and not raised, so the loop goes
                ' on with the next row.
                update_record5(table_n, new_s, srror)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1023")
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as update_stor_mat, but it matches and rewrites s_house through update_record9.
    ''' Both methods show the code A1023, so the message alone doesn't tell which one failed.
    ''' </summary>
    Public Sub update_stor_mat1(mat_n As String, old As String, new_s As String)
        Try
            Dim strSQL As String
            Dim table_n As String
            Dim data_adapte As SqlClient.SqlDataAdapter
            Dim data_set As DataSet = New DataSet
            table_n = Modify_table(mat_n)
            table_n = Modify_table(table_n)
            table_n = Modify_table(table_n)
            strSQL = "select * from " & table_n & " where s_house = @old order by bdate ,orderz"
            data_adapte = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapte.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet
            data_adapte.Fill(data_set)
            Dim kk As Integer
            kk = data_set.Tables(0).Rows.Count - 1
            If kk < 0 Then Exit Sub
            Dim ss As Integer
            Dim srror As Integer
            For ss = 0 To kk
                srror = data_set.Tables(0).Rows(ss).Item("serial")
                update_record9(table_n, new_s, srror)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1023")
        End Try

    End Sub
    ''' <summary>
    ''' Sets place for one serial. The Integer serial is sent in its string form, and the server
    ''' converts it when comparing with the serial column.
    ''' </summary>
    Public Sub update_record5(table_name As String, t2 As String, t1 As Integer)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        strSQL = "update " & table_name & " set place = @t2 where serial = @t1"
        Dim odbC As SqlClient.SqlCommand
        odbC = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        odbC.Parameters.AddWithValue("@t2", If(t2, ""))
        odbC.Parameters.AddWithValue("@t1", CStr(t1))
        Try
            oCmd.Connection.Open()
            odbC.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1643")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of update_record5 for s_house, with the same string-bound serial and its own
    ''' message code A1642.
    ''' </summary>
    Public Sub update_record9(table_name As String, t2 As String, t1 As Integer)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        strSQL = "update " & table_name & " set s_house = @t2 where serial = @t1"
        Dim odbC As SqlClient.SqlCommand
        odbC = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        odbC.Parameters.AddWithValue("@t2", If(t2, ""))
        odbC.Parameters.AddWithValue("@t1", CStr(t1))
        Try
            oCmd.Connection.Open()
            odbC.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1642")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes only sdef for the row whose serial is t2. Here the serial is the second string
    ''' argument, while update_record5 and update_record9 take it as the Integer t1.
    ''' </summary>
    Public Sub update_record8(table_name As String, t1 As String, t2 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        strSQL = "update " & table_name & " set sdef = @t1 where serial = @t2"
        Dim odbC As SqlClient.SqlCommand
        odbC = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        odbC.Parameters.AddWithValue("@t1", If(t1, ""))
        odbC.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            odbC.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1022")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites seven columns of one row: t1 to t7 map in order to snumber, sname, saddress, sdef,
    ''' sname1, sname2 and sname3, and t8 is the serial.
    ''' </summary>
    Public Sub update_record1(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        strSQL = "update " & table_name & " set snumber = @t1, sname = @t2, saddress = @t3" &
          ", sdef = @t4, sname1 = @t5, sname2 = @t6, sname3 = @t7 where serial = @t8"
        Dim odbC As SqlClient.SqlCommand
        odbC = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        odbC.Parameters.AddWithValue("@t1", If(t1, ""))
        odbC.Parameters.AddWithValue("@t2", If(t2, ""))
        odbC.Parameters.AddWithValue("@t3", If(t3, ""))
        odbC.Parameters.AddWithValue("@t4", If(t4, ""))
        odbC.Parameters.AddWithValue("@t5", If(t5, ""))
        odbC.Parameters.AddWithValue("@t6", If(t6, ""))
        odbC.Parameters.AddWithValue("@t7", If(t7, ""))
        odbC.Parameters.AddWithValue("@t8", If(t8, ""))
        Try
            oCmd.Connection.Open()
            odbC.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1641")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row with no column list, so the seven values fill the table's columns by
    ''' position and the table must accept exactly seven values in that order. Each value goes as a
    ''' string, and the server converts it to the column's type.
    ''' </summary>
    Public Sub insert_record1(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        strSQL = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7)"
        Dim odbC As SqlClient.SqlCommand
        odbC = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        odbC.Parameters.AddWithValue("@t1", If(t1, ""))
        odbC.Parameters.AddWithValue("@t2", If(t2, ""))
        odbC.Parameters.AddWithValue("@t3", If(t3, ""))
        odbC.Parameters.AddWithValue("@t4", If(t4, ""))
        odbC.Parameters.AddWithValue("@t5", If(t5, ""))
        odbC.Parameters.AddWithValue("@t6", If(t6, ""))
        odbC.Parameters.AddWithValue("@t7", If(t7, ""))
        Try
            oCmd.Connection.Open()
            odbC.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1640")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates one treetable1 row chosen by serial t100. Parameters t1 to t42 map in order from
    ''' mnumber to discount, and t52 to t58 fill trem1, trem2, trem30, trem57, trem58, trem59 and
    ''' trem60.
    ''' </summary>
    Public Sub update_record2(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String,
        t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String,
        t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String,
        t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String,
        t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String,
        t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String,
        t46 As String, t47 As String, t48 As String, t49 As String, t52 As String, t53 As String, t54 As String, t55 As String,
        t56 As String, t57 As String, t58 As String, t100 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        strSQL = "update treetable1 set mnumber = @t1, mname = @t2, mprime = @t3" &
            ", mcom = @t4, mfraction = @t5, flength = @t6, mchek = @t7" &
             ", unite1 = @t8, unite2 = @t9, sub1 = @t10, unite3 = @t11" &
             ", sub2 = @t12, pricing = @t13" &
            ", pro_kind = @t14, pro1 = @t15" &
            ", pro2 = @t16, pro3 = @t17, pro4 = @t18" &
            ", pro5 = @t19, pro6 = @t20, use_kind = @t21" &
            ", conk1 = @t22, grok1 = @t23, sailk1 = @t24" &
            ", conk2 = @t25, grok2 = @t26, sailk2 = @t27" &
            ", conk3 = @t28, grok3 = @t29, sailk3 = @t30" &
            ", conk4 = @t31, grok4 = @t32, sailk4 = @t33" &
            ", conk5 = @t34, grok5 = @t35, sailk5 = @t36" &
            ", conk6 = @t37, grok6 = @t38, sailk6 = @t39" &
            ", ulimit = @t40, llimit = @t41, discount = @t42" &
             ", trem1 = @t52, trem2 = @t53, trem30 = @t54" &
             ", trem57 = @t55, trem58 = @t56, trem59 = @t57, trem60 = @t58 where serial = @t100"
        Dim odbC As SqlClient.SqlCommand
        odbC = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' Each column, numeric ones included, receives a string. The server converts each to the
        ' column's type, and a single value that won't convert fails the whole update with A1680.
        odbC.Parameters.AddWithValue("@t1", If(t1, ""))
        odbC.Parameters.AddWithValue("@t2", If(t2, ""))
        odbC.Parameters.AddWithValue("@t3", If(t3, ""))
        odbC.Parameters.AddWithValue("@t4", If(t4, ""))
        odbC.Parameters.AddWithValue("@t5", If(t5, ""))
        odbC.Parameters.AddWithValue("@t6", If(t6, ""))
        odbC.Parameters.AddWithValue("@t7", If(t7, ""))
        odbC.Parameters.AddWithValue("@t8", If(t8, ""))
        odbC.Parameters.AddWithValue("@t9", If(t9, ""))
        odbC.Parameters.AddWithValue("@t10", If(t10, ""))
        odbC.Parameters.AddWithValue("@t11", If(t11, ""))
        odbC.Parameters.AddWithValue("@t12", If(t12, ""))
        odbC.Parameters.AddWithValue("@t13", If(t13, ""))
        odbC.Parameters.AddWithValue("@t14", If(t14, ""))
        odbC.Parameters.AddWithValue("@t15", If(t15, ""))
        odbC.Parameters.AddWithValue("@t16", If(t16, ""))
        odbC.Parameters.AddWithValue("@t17", If(t17, ""))
        odbC.Parameters.AddWithValue("@t18", If(t18, ""))
        odbC.Parameters.AddWithValue("@t19", If(t19, ""))
        odbC.Parameters.AddWithValue("@t20", If(t20, ""))
        odbC.Parameters.AddWithValue("@t21", If(t21, ""))
        odbC.Parameters.AddWithValue("@t22", If(t22, ""))
        odbC.Parameters.AddWithValue("@t23", If(t23, ""))
        odbC.Parameters.AddWithValue("@t24", If(t24, ""))
        odbC.Parameters.AddWithValue("@t25", If(t25, ""))
        odbC.Parameters.AddWithValue("@t26", If(t26, ""))
        odbC.Parameters.AddWithValue("@t27", If(t27, ""))
        odbC.Parameters.AddWithValue("@t28", If(t28, ""))
        odbC.Parameters.AddWithValue("@t29", If(t29, ""))
        odbC.Parameters.AddWithValue("@t30", If(t30, ""))
        odbC.Parameters.AddWithValue("@t31", If(t31, ""))
        odbC.Parameters.AddWithValue("@t32", If(t32, ""))
        odbC.Parameters.AddWithValue("@t33", If(t33, ""))
        odbC.Parameters.AddWithValue("@t34", If(t34, ""))
        odbC.Parameters.AddWithValue("@t35", If(t35, ""))
        odbC.Parameters.AddWithValue("@t36", If(t36, ""))
        odbC.Parameters.AddWithValue("@t37", If(t37, ""))
        odbC.Parameters.AddWithValue("@t38", If(t38, ""))
        odbC.Parameters.AddWithValue("@t39", If(t39, ""))
        odbC.Parameters.AddWithValue("@t40", If(t40, ""))
        odbC.Parameters.AddWithValue("@t41", If(t41, ""))
        odbC.Parameters.AddWithValue("@t42", If(t42, ""))
        odbC.Parameters.AddWithValue("@t52", If(t52, ""))
        odbC.Parameters.AddWithValue("@t53", If(t53, ""))
        odbC.Parameters.AddWithValue("@t54", If(t54, ""))
        odbC.Parameters.AddWithValue("@t55", If(t55, ""))
        odbC.Parameters.AddWithValue("@t56", If(t56, ""))
        odbC.Parameters.AddWithValue("@t57", If(t57, ""))
        odbC.Parameters.AddWithValue("@t58", If(t58, ""))
        odbC.Parameters.AddWithValue("@t100", If(t100, ""))
        Try
            oCmd.Connection.Open()
            odbC.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1680")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' New button: clears the entry fields of the first tab page, tested in order, that accepts
    ''' focus.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            TreeView1.Focus()
            ' Both colours reset to the same string, which is converted to Integer when passed to
            ' Color.FromArgb, for Label161 here and for Label142 in new_mat.
            color1 = "16777215"
            color2 = "16777215"
            ' Each test calls Focus() on a tab page and uses whether the request succeeded. Or
            ' evaluates both sides, so TabPage9 is asked for focus even when TabPage7 accepts it,
            ' and the first branch whose condition is true runs.
            If TabPage7.Focus Or TabPage9.Focus Then
                new_mat()
            ElseIf TabPage1.Focus Then
                CheckBox2.Checked = False
                n_storid = ""
                n_storname = ""
                TextBox26.Text = ""
                TextBox22.Text = ""
                TextBox37.Text = ""
                ' Items.Item(0) throws if ComboBox13 has no items, which ends the click in the
                ' A1641 message.
                ComboBox13.Text = ComboBox13.Items.Item(0)
                TextBox5.Text = ""
                TextBox5.Select()
                TextBox5.Focus()
                picok = "n"
            ElseIf TabPage2.Focus Then
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox25.Text = ""
                TextBox3.Text = ""
                ListBox1.Visible = False
                ListBox1.Items.Clear()
                ' a_seri goes back to 0, as it also does in new_mat.
                a_seri = 0
                CheckBox4.Checked = False
                ' For a new group only Panel1 is enabled. new_mat does the reverse, disabling
                ' Panel1 and enabling Panels 2 to 5.
                Panel1.Enabled = True
                Panel2.Enabled = False
                Panel3.Enabled = False
                Panel4.Enabled = False
                Panel5.Enabled = False
                Label161.BackColor = Color.FromArgb(color2)
                new_mat1()

                TextBox1.Select()
                TextBox1.Focus()
                ' Counts the rows whose mchek is not 1, 4 or 5. When there are any, the next
                ' number comes from new_id; otherwise numbering starts at 001.
                strSQL1 = "select * from treetable1 where mchek <> 1 and mchek <> 4 and mchek <> 5 order by mfraction asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    TextBox1.Text = new_id(new_neme, TextBox3.Text.Trim, "G")
                Else
                    TextBox1.Text = "001"
                End If
                ' kk1 is the last row index, so 5 rows show 5 and no rows show 0.
                Label22.Text = kk1 + 1
                selected_mat = ""
                ComboBox11.Items.Clear()
                ComboBox12.Items.Clear()
                strSQL2 = "select * from libraa13 "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' The query sets no order, so a taa02 is skipped when ComboBox11 already holds it.
                For k As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    Dim replce2 As String
                    replce2 = data_row2("taa02")
                    If Not ComboBox11.Items.Contains(replce2) Then
                        ComboBox11.Items.Add(replce2)
                        ' Both lists gain an entry in the same step, so index i of ComboBox12
                        ' holds the taa06 of the row that put index i into ComboBox11.
                        ComboBox12.Items.Add(data_row2("taa06"))
                    End If
                Next
                Label134.Text = ""
            ElseIf TabPage3.Focus Then
                ' The remaining pages all reset through new_mat, and TabPage3 also clears
                ' CheckBox7.
                new_mat()
                CheckBox7.Checked = False

            ElseIf TabPage5.Focus Then
                new_mat()
            ElseIf TabPage4.Focus Then
                new_mat()

            ElseIf TabPage6.Focus Then
                new_mat()

            ElseIf TabPage8.Focus Then
                new_mat()

            End If
        Catch ex As Exception
            ' The same code A1641 is also used by update_record1.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1641")
        End Try
    End Sub


    ' The item page's units as New gives them (new_mat), also set when the page opens (Process1_Exited). One account
    ' code gets its own default units and a TextBox28 value of 0. Every other code gets the same unit for both boxes and 1.
    Sub new_unites()
        If acc_code = "B10199" Then
            ComboBox1.Text = "كغ"
            ComboBox8.Text = "كيس"
            ' Assigning an Integer to Text stores its string form, "0" here and "1" below.
            TextBox28.Text = 0
        Else
            ComboBox1.Text = "قطعة"
            ComboBox8.Text = "قطعة"
            TextBox28.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Resets the item page for a new entry and switches to TabPage3. It reads treetable1 for the
    ''' count in Label5, rebuilds the store grid from stores1, fills DataGridView7, 2, 4 and 5 with
    ''' blank rows and writes default texts, several of them taken from the bas settings.
    ''' </summary>
    Sub new_mat()
        Try
            ' Label5 counts the rows whose mchek is 1, 4, 5, 6 or 7, and shows 0 when none match.
            strSQL1 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6 or mchek = 7 order by mfraction asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Label5.Text = kk1 + 1
            selected_mat = ""
            Panel1.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            ListBox1.Visible = False
            a_seri = 0
            Panel2.Enabled = True
            Panel3.Enabled = True
            Panel4.Enabled = True
            Panel5.Enabled = True
            Label27.Text = ""
            ' Inner Try: a failure loading stores is reported as A3220, and the rest of the reset
            ' still runs.
            Try
                DataGridView3.Rows.Clear()
                strSQL2 = "select * from stores1 order by sdef asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Rows are cleared first and one is added per store, so grid row i matches data
                ' row i, with stores in sdef order.
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    DataGridView3.Rows.Add()
                    DataGridView3.Rows(i).Cells("Column20").Value = data_row2("sname")
                    DataGridView3.Rows(i).Cells("Column23").Value = ""
                Next
                coloring_rows_DataGridView(DataGridView3)
                AutoNumberDataGridRows(DataGridView3)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3220")
            End Try
            DataGridView7.Rows.Clear()
            DataGridView7.Rows.Add(30)
            coloring_rows_DataGridView(DataGridView7)
            AutoNumberDataGridRows(DataGridView7)
            TabControl1.SelectTab(TabPage3)
            TextBox19.Text = ""
            TextBox39.Text = ""
            TextBox19.Select()
            TextBox19.Focus()
            TextBox18.Text = ""
            TextBox57.Text = ""
            TextBox16.Text = ""
            TextBox41.Text = ""
            TextBox29.Text = "2"
            Label142.BackColor = Color.FromArgb(color1)
            ' unites_in runs before new_unites, so the unit texts that new_unites writes to
            ' ComboBox1 and ComboBox8 are the last ones set here.
            unites_in()
            new_unites()
            TextBox42.Text = bas680
            TextBox33.Text = "0"
            ComboBox7.Text = "بضاعة آخر مدة -1004"
            ComboBox7.Text = "بضاعة آخر مدة -1005"
            RadioButton4.Checked = True
            CheckBox6.Checked = False
            CheckBox9.Checked = False
            TextBox11.Text = 0
            TextBox10.Text = 0
            TextBox58.Text = 0
            TextBox9.Text = 0
            TextBox8.Text = 0
            TextBox7.Text = 0
            TextBox6.Text = 0
            TextBox44.Text = 0
            TextBox46.Text = "0"
            TextBox53.Text = "0"
            TextBox45.Text = "0"
            TextBox27.Text = "0"
            TextBox24.Text = "0"
            TextBox23.Text = "0"
            TextBox64.Text = "0"
            TextBox65.Text = "0"
            TextBox63.Text = "0"
            TextBox62.Text = "0"
            TextBox61.Text = "0"
            TextBox60.Text = "0"
            TextBox38.Text = bas654
            TextBox43.Text = bas720
            TextBox54.Text = bas723
            TextBox55.Text = bas726
            TextBox21.Text = ""
            TextBox17.Text = ""
            Label47.Text = ""
            Label157.Text = ""
            Label184.Text = ""
            Label185.Text = "0"
            Label162.Text = ""
            Label181.Text = ""
            Label182.Text = "0"
            Label166.Text = ""
            Label178.Text = ""
            Label177.Text = "0"
            TextBox30.Text = ""
            Label125.Text = ""
            Label128.Text = ""
            Label133.Text = ""
            Label54.Text = "قطعة"
            Label99.Text = "قطعة"
            Label100.Text = "قطعة"
            Label101.Text = "قطعة"
            ComboBox3.Text = "قطعة"
            ComboBox4.Text = "قطعة"
            TextBox14.Text = 1
            TextBox15.Text = 1
            TextBox12.Text = 0
            TextBox13.Text = 0
            TextBox34.Text = "0"
            TextBox67.Text = "0"
            Label102.Text = 0
            Label97.Text = 0
            Label136.Text = 0
            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
            RadioButton3.Enabled = True
            RadioButton6.Enabled = True
            RadioButton1.Checked = True
            DataGridView2.Rows.Clear()
            ' ce_ent is 0 only while the 50 blank rows go into DataGridView2, and it is set back
            ' to 1 right after.
            ce_ent = 0
            DataGridView2.Rows.Add(50)
            ce_ent = 1
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows2(DataGridView2)
            DataGridView4.Rows.Clear()
            ' 0 To 50 is inclusive, so this grid gets 51 rows, against 50 in DataGridView2 and
            ' DataGridView5.
            For ia As Integer = 0 To 50
                DataGridView4.Rows.Add()
            Next
            coloring_rows_DataGridView(DataGridView4)
            AutoNumberDataGridRows2(DataGridView4)
            TextBox47.Text = ""
            TextBox48.Text = ""
            TextBox49.Text = ""
            TextBox50.Text = ""
            TextBox51.Text = ""
            TextBox52.Text = ""
            TextBox66.Text = ""
            TextBox31.Text = ""
            TextBox32.Text = ""
            pht = pp1 & "wph.jpg"
            ' The old image is kept until the new one loads and is then disposed. If wph.jpg under
            ' pp1 can't be loaded, FromFile throws, the old image stays, and everything below is
            ' skipped in favour of the A2403 message.
            Dim oldImg As Image = PictureBox3.Image
            PictureBox3.Image = Image.FromFile(pht)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            picok = "n"
            DataGridView5.Rows.Clear()
            DataGridView5.Rows.Add(50)
            AutoNumberDataGridRows2(DataGridView5)
            coloring_rows_DataGridView(DataGridView5)
            TextBox36.Text = ""
            TextBox35.Text = ""
            ' row_bar_d5 goes to -1, below any valid row index of DataGridView5.
            row_bar_d5 = -1
            ListBox2.Visible = False
            ' bas653 = "1" shows the four price fields and their labels. In both branches
            ' ComboBox15 takes its first item and the fields get the bas654, bas720, bas723 and
            ' bas726 defaults, so the fields hold these values even when hidden.
            If bas653 = "1" Then
                Label147.Visible = True
                ComboBox15.Visible = True
                ' Items.Item(0) throws if ComboBox15 has no items, which ends the reset at A2403.
                ComboBox15.Text = ComboBox15.Items.Item(0)
                Label48.Visible = True
                TextBox38.Visible = True
                TextBox38.Text = bas654
                Label154.Visible = True
                Label49.Visible = True
                TextBox43.Visible = True
                TextBox43.Text = bas720
                Label50.Visible = True
                Label192.Visible = True
                TextBox54.Visible = True
                TextBox54.Text = bas723
                Label193.Visible = True
                Label194.Visible = True
                TextBox55.Visible = True
                TextBox55.Text = bas726
                Label195.Visible = True
            Else
                Label147.Visible = False
                ComboBox15.Visible = False
                ComboBox15.Text = ComboBox15.Items.Item(0)
                Label48.Visible = False
                TextBox38.Visible = False
                TextBox38.Text = bas654
                Label154.Visible = False
                Label49.Visible = False
                TextBox43.Visible = False
                TextBox43.Text = bas720
                Label50.Visible = False
                Label192.Visible = False
                TextBox54.Visible = False
                TextBox54.Text = bas723
                Label193.Visible = False
                Label194.Visible = False
                TextBox55.Visible = False
                TextBox55.Text = bas726
                Label195.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2403")
        End Try
    End Sub
End Class
