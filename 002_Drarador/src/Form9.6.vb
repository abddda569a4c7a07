' Loads one voucher of the fixed bkind from bond4 by number into a grid, then derives debit and
' credit totals and a running balance into labels. Label15_Click loads number s and Label16_Click
' loads number h; each binds header controls to the result only long enough to copy the first
' row's values, then clears the bindings. TextBox1_Enter reloads by the typed number, and raseed
' sums debt minus credit over a table named in the current grid row. The handlers share the form
' fields xxxl, k, lin, c, d and hh. ResolveTableName turns that name into a checked, bracketed
' identifier before it reaches raseed's query text.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports devcomponents.dotnetbar2
Imports System.Windows.Forms
Imports System.Reflection

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Private Sub Label15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.Click
        Try
            ' If a voucher is already loaded (xxxl 1, lin above -1) and k, the number last read in
            ' TextBox1_Enter, is one past h, this hands off to Label20_Click and records action 2
            ' instead of reloading.
            If xxxl = 1 And k = h + 1 And lin > -1 Then
                Label20_Click(sender, e)
                action = 2
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Sets xxxl and first, shows voucher number s, and copies that number into old_number
            ' before any loading starts.
            xxxl = 1
            first = 1
            TextBox1.Text = s
            old_number = TextBox1.Text
            ' Turns on the buttons and menu items that work on a loaded voucher and turns off this
            ' one, Label20 and Label13. The udaily flags below can switch some of them back off.
            Label20.Enabled = False
            Label25.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
            Label16.Enabled = True
            Label15.Enabled = False
            Label14.Enabled = True
            Label13.Enabled = False
            Label48.Enabled = True

            MenuItem2.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True

            MenuItem7.Enabled = False
            MenuItem8.Enabled = True

            InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber =  '" + Modify_num(s) + "'", "", "")
            Dim db_items_string As String
            ' Builds the select list from m_FieldInfos. Each field adds a leading comma and, when
            ' its display name differs, a bracketed alias. Substring(1) then drops the first
            ' comma, so an empty m_FieldInfos leaves db_items_string as Nothing and Substring
            ' throws.
            For Each field_info As FieldInfo In m_FieldInfos
                db_items_string &= "," & field_info.DbName
                If field_info.DbName <> field_info.DisplayName Then
                    db_items_string &= "as [" & field_info.DisplayName & "]"
                End If
            Next field_info
            db_items_string = "select " & db_items_string.Substring(1)
            Dim select_string As String = db_items_string & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

            ' Opening and closing here makes a connection string that cannot connect throw before
            ' the adapter is built.
            Dim cn As New SqlConnection(m_ConnectString)
            cn.Open()
            cn.Close()

            data_adapter = New SqlDataAdapter(select_string, m_ConnectString)
            data_set = New DataSet
            ' Fill opens and closes its own connection and puts the rows in Tables(0). The header
            ' bindings below read from data_table.
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            ' Label78 and DomainUpDown1 are bound first so the voucher's brank is available for
            ' the rank check.
            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")
            ' Each zero permission flag disables its button and its matching menu item. A demo run
            ' also disables Label20.
            If udailya = 0 Or demo = 1 Then Label20.Enabled = False : MenuItem7.Enabled = False
            If udailyd = 0 Then Label24.Enabled = False : MenuItem2.Enabled = False
            If udailyu = 0 Then Label25.Enabled = False : MenuItem4.Enabled = False
            If udailyp = 0 Then Label48.Enabled = False : MenuItem8.Enabled = False

            ' When urank is below the bound brank, the method leaves before showing rows, and
            ' Label78 and DomainUpDown1 keep their bindings.
            If urank < DomainUpDown1.Text Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            ' tot is the last row index, so it is -1 when no voucher matched. That case shows
            ' Label94, disables the edit actions, sets lin to -1 and stops.
            Dim tot As Integer = data_set.Tables(0).Rows.Count - 1
            If tot < 0 Then
                Label94.Visible = True
                Label20.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label48.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True
                lin = -1
                Cursor = Cursors.Default
                Exit Sub
            End If
            Label94.Visible = False

            ' new_balance receives TextBox3's text before TextBox3 is rebound to this result
            ' below.
            new_balance(TextBox3.Text.Trim)


            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            ' Binding to data_table shows the first row's values in these controls.
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon2")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)

            ' old_name keeps the gacount text of the first row.
            old_name = TextBox3.Text
            If tot < 0 Then updat = 0 : Label48.Enabled = False : Label24.Enabled = False : Label25.Enabled = False : MenuItem2.Enabled = False : MenuItem4.Enabled = False : MenuItem8.Enabled = False
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            ' car is taken from the last row, and then the loop fills ListBox4 and ListBox5 in
            ' step, one serial and one acount per row at the same index.
            data_row = data_set.Tables(0).Rows(tot)
            car = data_row.Item("carde")
            For i = 0 To tot
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next

            lin = tot
            f = DataGrid1.VisibleRowCount
            c = 0.0
            d = 0.0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ' d sums grid column 0 and c sums column 1 over rows 0..tot. Val turns text with no
            ' leading number into 0.
            For i = 0 To tot
                d += Val(DataGrid1.Item(i, 0).ToString)
                c += Val(DataGrid1.Item(i, 1).ToString)
            Next
            ' Both totals are formatted with count when either one is positive. Otherwise both
            ' labels show "00.00".
            If d > 0 Then
                Label9.Text = Format(d, count)
                Label10.Text = Format(c, count)
            ElseIf c > 0 Then
                Label9.Text = Format(d, count)
                Label10.Text = Format(c, count)
            Else
                Label9.Text = "00.00"
                Label10.Text = "00.00"
            End If
            ' Because of the ElseIf, Label10 is reset only when Label9 is not zero.
            If Val(Label9.Text) = 0.0 Then
                Label9.Text = "00.00"
            ElseIf Val(Label10.Text) = 0.0 Then
                Label10.Text = "00.00"
            End If
            ' Bound balances plus this voucher's totals, debit side minus credit side. For
            ' example, bal1 100 and d 50 against bal2 30 and c 200 gives 150 - 230 = -80, so
            ' Label12 shows 80 and Label11 shows zero. Val reads empty label text as 0.
            hh = Val(Label18.Text) + d - (Val(Label17.Text) + c)
            If hh > 0 Then
                Label11.Text = Format(hh, count)
                Label12.Text = "00.00"
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
                Label11.Text = "00.00"
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"
            End If


            ' Clearing every binding leaves the copied text in the controls but stops them from
            ' following data_table.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            Cursor = Cursors.Default
            ' When round_data is 2, the edit, delete and add actions are turned off again.
            If round_data = 2 Then Label20.Enabled = False : Label24.Enabled = False : Label25.Enabled = False : MenuItem2.Enabled = False : MenuItem4.Enabled = False : MenuItem5.Enabled = False : MenuItem7.Enabled = False

        Catch ex As Exception
            ' Finally also runs on the early Exit Sub paths, so the wait cursor is always
            ' restored.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5572")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as Label15_Click but loads voucher h, with no hand-off check and no
    ''' Try block. It disables Label16 and Label14 and enables Label15 and Label13.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label16.Click
        Cursor = Cursors.WaitCursor
        TextBox1.Text = h
        xxxl = 1
        old_number = TextBox1.Text
        Label20.Enabled = False
        Label25.Enabled = True
        Label24.Enabled = True
        Label26.Enabled = True
        Label16.Enabled = False
        Label15.Enabled = True
        Label14.Enabled = False
        Label13.Enabled = True
        Label48.Enabled = True

        MenuItem2.Enabled = True
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True

        MenuItem7.Enabled = False
        MenuItem8.Enabled = True

        ' Same query shape as Label15_Click, keyed on h.
        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber = '" + Modify_num(h) + "'", "", "")
        Dim db_items_string As String
        For Each field_info As FieldInfo In m_FieldInfos
            db_items_string &= "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                db_items_string &= "as [" & field_info.DisplayName & "]"
            End If
        Next field_info
        db_items_string = "select " & db_items_string.Substring(1)
        Dim select_string As String = db_items_string & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        Dim cn As New SqlConnection(m_ConnectString)
        cn.Open()
        cn.Close()

        data_adapter = New SqlDataAdapter(select_string, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        If udailya = 0 Or demo = 1 Then Label20.Enabled = False : MenuItem7.Enabled = False
        If udailyd = 0 Then Label24.Enabled = False : MenuItem2.Enabled = False
        If udailyu = 0 Then Label25.Enabled = False : MenuItem4.Enabled = False
        If udailyp = 0 Then Label48.Enabled = False : MenuItem8.Enabled = False

        ' Same rank check as Label15_Click. A lower urank stops before the grid is filled.
        If urank < DomainUpDown1.Text Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        DisplayResults()
        DataGrid1.DataSource = data_set.Tables(0)
        Dim tot As Integer = data_set.Tables(0).Rows.Count - 1
        If tot < 0 Then
            Label94.Visible = True
            Label20.Enabled = False
            MenuItem7.Enabled = False
            Label24.Enabled = False
            MenuItem2.Enabled = False
            Label25.Enabled = False
            MenuItem4.Enabled = False
            Label48.Enabled = False
            MenuItem8.Enabled = False
            Label26.Enabled = True
            lin = -1
            Cursor = Cursors.Default
            Exit Sub
        End If
        Label94.Visible = False

        new_balance(TextBox3.Text.Trim)


        Label17.DataBindings.Clear()
        Label18.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()

        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
        TextBox2.DataBindings.Add("text", data_table, "bnote")
        TextBox8.DataBindings.Add("text", data_table, "orderz")
        ComboBox19.DataBindings.Add("text", data_table, "bon1")
        ComboBox3.DataBindings.Add("text", data_table, "bon2")
        TextBox3.DataBindings.Add("text", data_table, "gacount")
        Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
        Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)

        old_name = TextBox3.Text

        If tot < 0 Then updat = 0 : Label48.Enabled = False : Label24.Enabled = False : Label25.Enabled = False : MenuItem2.Enabled = False : MenuItem4.Enabled = False : MenuItem8.Enabled = False

        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        data_row = data_set.Tables(0).Rows(tot)
        car = data_row.Item("carde")
        For i = 0 To tot
            data_row = data_set.Tables(0).Rows(i)
            ListBox4.Items.Add(data_row.Item("serial"))
            ListBox5.Items.Add(data_row.Item("acount"))
        Next

        lin = tot
        f = DataGrid1.VisibleRowCount
        c = 0.0
        d = 0.0
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        ' Column 0 goes to d and column 1 goes to c, as in Label15_Click.
        For i = 0 To tot
            d += Val(DataGrid1.Item(i, 0).ToString)
            c += Val(DataGrid1.Item(i, 1).ToString)
        Next
        If d > 0 Then
            Label9.Text = Format(d, count)
            Label10.Text = Format(c, count)
        ElseIf c > 0 Then
            Label9.Text = Format(d, count)
            Label10.Text = Format(c, count)

        Else
            Label9.Text = "00.00"
            Label10.Text = "00.00"
        End If
        If Val(Label9.Text) = 0.0 Then
            Label9.Text = "00.00"
        ElseIf Val(Label10.Text) = 0.0 Then
            Label10.Text = "00.00"
        End If
        ' Gives the same signed balance as in Label15_Click: bound bal1 plus d, minus bound bal2
        ' plus c.
        hh = Val(Label18.Text) + d - (Val(Label17.Text) + c)
        If hh > 0 Then
            Label11.Text = Format(hh, count)
            Label12.Text = "00.00"
        ElseIf hh < 0 Then
            Label12.Text = Format(Math.Abs(hh), count)
            Label11.Text = "00.00"
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If


        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        ComboBox3.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        Label17.DataBindings.Clear()
        Label18.DataBindings.Clear()
        Cursor = Cursors.Default
        If round_data = 2 Then Label20.Enabled = False : Label24.Enabled = False : Label25.Enabled = False : MenuItem2.Enabled = False : MenuItem4.Enabled = False : MenuItem5.Enabled = False : MenuItem7.Enabled = False
    End Sub

    ''' <summary>
    ''' k keeps the number typed in TextBox1, and Label15_Click compares it with h + 1.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        k = Val(TextBox1.Text)
        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber = '" + Modify_num(k) + "'", "", "")
        Dim db_items_string As String
        For Each field_info As FieldInfo In m_FieldInfos
            db_items_string &= "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                db_items_string &= "as [" & field_info.DisplayName & "]"
            End If
        Next field_info
        db_items_string = "select " & db_items_string.Substring(1)
        Dim select_string As String = db_items_string & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        Dim cn As New SqlConnection(m_ConnectString)
        cn.Open()
        cn.Close()


        data_adapter = New SqlDataAdapter(select_string, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        DisplayResults()
        DataGrid1.DataSource = data_set.Tables(0)


        data_table = data_set.Tables(0)

        ' With no rows, tot is -1 and the loop below does nothing, so both totals stay 0 and hh
        ' equals balance.
        Dim tot As Integer = data_set.Tables(0).Rows.Count - 1
        ' Only DateTimePicker1 is bound here, and this binding is left in place.
        DateTimePicker1.DataBindings.Clear()
        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")


        f = DataGrid1.VisibleRowCount
        c = 0.0
        d = 0.0
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        ' Unlike the click handlers, c sums column 0 and d sums column 1 here.
        For i = 0 To tot
            c += Val(DataGrid1.Item(i, 0).ToString)
            d += Val(DataGrid1.Item(i, 1).ToString)
        Next

        Label9.Text = Format(c, count)
        Label10.Text = Format(d, count)
        ' Adds the form's balance to column 0 minus column 1. For example, 300 - 120 + 50 = 230
        ' shows in Label11, while Label12 keeps the "00.00" set above.
        hh = c - d + balance
        If hh > 0 Then
            Label11.Text = Format(hh, count)

        ElseIf hh < 0 Then
            Label12.Text = Format(Math.Abs(hh), count)

        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If
    End Sub

    ''' <summary>
    ''' Computes the balance of the table named in column 2 of the grid's current row and shows it
    ''' in Label89.
    ''' </summary>
    Sub raseed()
        Try
            x = DataGrid1.CurrentCell.ColumnNumber
            y = DataGrid1.CurrentCell.RowNumber
            dd = DataGrid1.Item(y, 2).ToString
            ' The cell text passes through Modify_table three times before it is checked by
            ' ResolveTableName.
            name1 = Modify_table(dd)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' The table name comes back from ResolveTableName already bracketed, so it is placed
            ' directly in the query text. An unknown name throws there and ends up in the Catch.
            strSQL4 = "select * from " + ResolveTableName(name1) + " order by dedate"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            Dim saa1 As Decimal
            Dim saa2 As Decimal
            Dim stotal As Decimal
            If kk4 >= 0 Then
                saa1 = 0.0
                saa2 = 0.0
                ' Adds up the debt and credit columns over every row. For example, rows (100, 40)
                ' and (0, 10) give saa1 100 and saa2 50.
                For i = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)

                    saa1 += Val(data_row4.Item("debt"))
                    saa2 += Val(data_row4.Item("credit"))

                Next
                ' Continuing that example, stotal is 50. An empty table skips the loop and gives
                ' 0.
                stotal = saa1 - saa2
            Else
                stotal = 0.0
            End If
            ' A nonzero total goes through Format with count before it is stored back into the
            ' Decimal stotal.
            If stotal <> 0 Then
                stotal = Format(stotal, count)
            Else
                stotal = 0.0
            End If
            Label89.Text = stotal
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2069")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the schema-qualified, bracketed name of an existing object, or throws
    ''' ArgumentException when none matches.
    ''' </summary>
    Private Function ResolveTableName(ByVal name As String) As String
        Using cn As New SqlConnection(CSUD)
            ' object_id yields NULL for a name that matches no object. That NULL makes the whole
            ' concatenation NULL, which comes back as DBNull.
            Using cmd As New SqlCommand("select quotename(object_schema_name(object_id(@name))) + N'.' + quotename(object_name(object_id(@name)))", cn)
                ' Passing the name as a parameter keeps it out of the lookup query's text, and 776
                ' characters is the parameter's declared size.
                cmd.Parameters.Add("@name", SqlDbType.NVarChar, 776).Value = name
                cn.Open()
                Dim result As Object = cmd.ExecuteScalar()
                ' Nothing or DBNull both mean no match, and the Using blocks still dispose the
                ' command and connection when this throws.
                If result Is Nothing OrElse IsDBNull(result) Then
                    Throw New ArgumentException("Invalid object name '" & name & "'.")
                End If
                Return CStr(result)
            End Using
        End Using
    End Function

End Class
