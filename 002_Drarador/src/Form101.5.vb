' Loads one voucher from bond4 by number into the grid, list boxes and total labels, and computes
' an account balance from a per-account table. Label15_Click, Label16_Click and TextBox1_Enter
' each call InitializeForm for the chosen number, build the SELECT from m_FieldInfos, refill the
' form-wide data_set and data_table, and sum the grid's first two columns. The click handlers also
' gate actions by permission flags and rank, and record lin, car, old_number and old_name for
' other handlers. raseed works on its own, totalling debt and credit of a table named in the
' current grid row.
Imports System.Data.SqlClient

Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the voucher whose number is in s. When one is already loaded (xxxl = 1), k equals h +
    ''' 1 and lin marks a loaded row, it hands off to Label20_Click with action = 2 instead of
    ''' loading. Otherwise s goes into TextBox1 and old_number, and button states are set before the
    ''' permission checks below may turn some off again.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label15.Click
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Label20_Click(sender, e)
            action = 2
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        xxxl = 1
        first = 1
        TextBox1.Text = s
        old_number = TextBox1.Text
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
        ' InitializeForm receives the connection string CSUD and a where clause on bond4's fixed
        ' bkind value and the Modify_num form of s; the m_ fields read below come from that call.
        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber =  '" & Modify_num(s) & "'", "", "")

        Dim str_select As String = ""
        ' Each field adds ",DbName" or ",DbName as [DisplayName]", and Substring(1) drops the
        ' leading comma, so fields a and b (shown as B) give "select a,b as [B]". An empty
        ' m_FieldInfos would make Substring(1) throw.
        For Each fld_info As FieldInfo In m_FieldInfos
            str_select = str_select & "," & fld_info.DbName
            If fld_info.DbName <> fld_info.DisplayName Then _
                str_select = str_select & " as [" & fld_info.DisplayName & "]"
        Next fld_info
        str_select = "select " & str_select.Substring(1)

        Dim strSQL As String

        strSQL = str_select & " " & m_FromClause & " " & _
           m_JoinClause & " " & m_GroupBy & " " & _
           m_OrderBy

        Dim dbconnection As New SqlConnection(m_ConnectString)
        dbconnection.Open()

        ' The adapter is built from the connection string, so Fill opens and closes its own
        ' connection; data_set, data_table and data_adapter are form-wide and replaced on every
        ' load.
        data_adapter = New SqlDataAdapter(strSQL, m_ConnectString)
        data_set = New DataSet()
        data_adapter.Fill(data_set)
        dbconnection.Close()

        data_table = data_set.Tables(0)

        ' Binding to data_table shows the first row's bname and brank; DomainUpDown1.Text then
        ' holds the voucher's rank for the rank test below.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        ' Each zero permission flag, or demo = 1 for udailya, disables the matching label and menu
        ' item, overriding the states set at the top.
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

        ' The rank comes from the first row's brank through the binding above. The string is
        ' converted to a number for the comparison. If the user's rank is lower, clear_voucher
        ' empties the grid and totals.
        If urank >= DomainUpDown1.Text Then
            DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)
            Dim q As Integer = data_set.Tables(0).Rows.Count - 1

            ' With no matching rows every action label and menu item except Label26 is disabled,
            ' lin becomes -1 to mark that no row is loaded, and the method returns before any row
            ' is read.
            If q < 0 Then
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
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


            ' new_balance runs before TextBox3 is rebound, so it receives the text the box already
            ' holds rather than this voucher's gacount.
            new_balance(TextBox3.Text.Trim)
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            ' These bindings copy the first row's date, note, orderz, bon1, account and bal1/bal2
            ' values into the controls; "bal1".ToString.Trim is simply the column name bal1.
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)

            ' old_name keeps the account as loaded, read while TextBox3 is still bound.
            old_name = TextBox3.Text

            If q < 0 Then
                updat = 0
                Label48.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            ' car takes carde from the last row (index q), not the first.
            data_row = data_set.Tables(0).Rows(q)
            car = data_row("carde")

            ' ListBox4 and ListBox5 get one entry per row in row order, so index i in either list
            ' matches grid row i.
            For i = 0 To q
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row("serial"))
                ListBox5.Items.Add(data_row("acount"))
            Next
            ' lin keeps the index of the last row for other handlers.
            lin = q
            f = DataGrid1.VisibleRowCount
            c = 0.0
            d = 0.0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ' Val reads the leading number of each cell's text and gives 0 for empty or
            ' non-numeric text; column 0 sums into d and column 1 into c.
            For i = 0 To q
                d = d + Val(DataGrid1.Item(i, 0).ToString)
                c = c + Val(DataGrid1.Item(i, 1).ToString)
            Next
            ' Both totals are shown when either is positive; if neither is, both labels stay
            ' "00.00".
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
            ' Only one zero total is rewritten: Label10 is checked only when Label9 is non-zero.
            If Val(Label9.Text) = 0 Then
                Label9.Text = "00.00"
            ElseIf Val(Label10.Text) = 0 Then
                Label10.Text = "00.00"
            End If
            ' String + Double makes VB convert the Label18 and Label17 text to numbers. Example:
            ' bal1 100, d 50, bal2 30, c 20 give hh = 150 - 50 = 100, shown in Label11 with
            ' Label12 at "00.00"; hh = -40 would show 40 in Label12.
            hh = Label18.Text + d - (Label17.Text + c)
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

            ' Clearing the bindings leaves the copied values in the controls as plain text, so
            ' they no longer follow data_table until the next load rebinds them.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()

            Me.Cursor = Cursors.Default

            ' round_data = 2 disables the action labels and menu items whatever the permission
            ' flags allowed.
            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False

            End If
        Else

            clear_voucher()
        End If
    End Sub

    ''' <summary>
    ''' Loads voucher number h the same way Label15_Click loads s, with opposite navigation states
    ''' (Label16 and Label14 off, Label15 and Label13 on), and without the hand-off to Label20_Click
    ''' or setting first.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label16.Click
        Me.Cursor = Cursors.WaitCursor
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
        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber = '" & Modify_num(h) & "'", "", "")

        Dim str_select As String = ""
        For Each fld_info As FieldInfo In m_FieldInfos
            str_select = str_select & "," & fld_info.DbName
            If fld_info.DbName <> fld_info.DisplayName Then _
                str_select = str_select & " as [" & fld_info.DisplayName & "]"
        Next fld_info
        str_select = "select " & str_select.Substring(1)

        Dim strSQL As String

        strSQL = str_select & " " & m_FromClause & " " & _
           m_JoinClause & " " & m_GroupBy & " " & _
           m_OrderBy

        Dim dbconnection As New SqlConnection(m_ConnectString)
        dbconnection.Open()

        data_adapter = New SqlDataAdapter(strSQL, m_ConnectString)
        data_set = New DataSet()
        data_adapter.Fill(data_set)
        dbconnection.Close()

        data_table = data_set.Tables(0)

        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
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

        ' Same rank test as in Label15_Click: the voucher's brank, read through DomainUpDown1,
        ' must not exceed urank.
        If urank >= DomainUpDown1.Text Then
            DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)
            Dim q As Integer = data_set.Tables(0).Rows.Count - 1

            If q < 0 Then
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
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


            ' As in Label15_Click, new_balance gets TextBox3's existing text before the rebinding.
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
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)

            old_name = TextBox3.Text

            If q < 0 Then
                updat = 0
                Label48.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            data_row = data_set.Tables(0).Rows(q)
            car = data_row("carde")

            For i = 0 To q
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row("serial"))
                ListBox5.Items.Add(data_row("acount"))
            Next
            lin = q
            f = DataGrid1.VisibleRowCount
            c = 0.0
            d = 0.0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            For i = 0 To q
                d = d + Val(DataGrid1.Item(i, 0).ToString)
                c = c + Val(DataGrid1.Item(i, 1).ToString)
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
            If Val(Label9.Text) = 0 Then
                Label9.Text = "00.00"
            ElseIf Val(Label10.Text) = 0 Then
                Label10.Text = "00.00"
            End If
            ' Same balance as in Label15_Click: bal1 plus the column 0 total, less bal2 plus the
            ' column 1 total.
            hh = Label18.Text + d - (Label17.Text + c)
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
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()

            Me.Cursor = Cursors.Default

            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False

            End If
        Else

            clear_voucher()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the number typed in TextBox1 when the box gets focus; k keeps Val of the text (0 for
    ''' non-numeric text) and is compared with h + 1 in Label15_Click. Unlike the click handlers it
    ''' skips permission and rank checks and binds only DateTimePicker1, leaving that binding in
    ''' place.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter

        k = Val(TextBox1.Text)
        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber = '" & Modify_num(k) & "'", "", "")

        Dim str_select As String = ""
        For Each fld_info As FieldInfo In m_FieldInfos
            str_select = str_select & "," & fld_info.DbName
            If fld_info.DbName <> fld_info.DisplayName Then _
                str_select = str_select & " as [" & fld_info.DisplayName & "]"
        Next fld_info
        str_select = "select " & str_select.Substring(1)

        Dim strSQL As String

        strSQL = str_select & " " & m_FromClause & " " & _
           m_JoinClause & " " & m_GroupBy & " " & _
           m_OrderBy

        Dim dbconnection As New SqlConnection(m_ConnectString)
        dbconnection.Open()

        data_adapter = New SqlDataAdapter(strSQL, m_ConnectString)

        data_set = New DataSet()
        data_adapter.Fill(data_set)
        dbconnection.Close()

        DisplayResults()

        DataGrid1.DataSource = data_set.Tables(0)
        data_table = data_set.Tables(0)
        Dim q As Integer = data_set.Tables(0).Rows.Count - 1


        DateTimePicker1.DataBindings.Clear()
        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")

        f = DataGrid1.VisibleRowCount
        c = 0.0
        d = 0.0
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        ' Here column 0 sums into c and column 1 into d, the reverse of the click handlers, though
        ' Label9 still shows column 0 and Label10 column 1. With no rows the loop does not run and
        ' both totals stay 0.
        For i = 0 To q

            c = c + Val(DataGrid1.Item(i, 0).ToString)
            d = d + Val(DataGrid1.Item(i, 1).ToString)
        Next
        Label9.Text = Format(c, count)
        Label10.Text = Format(d, count)
        ' The balance uses the balance field, not the bal1/bal2 labels. Example: column 0 total
        ' 300, column 1 total 200 and balance 50 give hh = 150 in Label11, while Label12 keeps the
        ' "00.00" set above.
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
    ''' Shows in Label89 the debt minus credit total of the table named by column 4 of the grid's
    ''' current row; any exception, including an unknown table, ends in the message box below.
    ''' </summary>
    Sub raseed()
        Try
            x = DataGrid1.CurrentCell.ColumnNumber
            y = DataGrid1.CurrentCell.RowNumber
            ' Modify_table is applied three times in a row to turn the cell text into the table
            ' name.
            dd = DataGrid1.Item(y, 4).ToString
            name1 = Modify_table(dd)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' OBJECT_ID returns NULL when no object has that name, so unknown names are rejected
            ' before name1 is concatenated into the SELECT below; the thrown ArgumentException
            ' lands in the Catch.
            Using lookup_connection As New SqlConnection(CSUD), lookup_command As New SqlCommand("select OBJECT_ID(@name)", lookup_connection)
                lookup_command.Parameters.AddWithValue("@name", name1)
                lookup_connection.Open()
                Dim object_id As Object = lookup_command.ExecuteScalar()
                If object_id Is Nothing OrElse IsDBNull(object_id) Then
                    Throw New ArgumentException("Invalid object name '" & name1 & "'.")
                End If
            End Using
            strSQL4 = "select * from " & name1 & " order by dedate"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim debt4 As Decimal
            Dim credit4 As Decimal
            Dim balance4 As Decimal
            ' Each row's debt and credit pass through Val and are summed; a table with no rows
            ' gives a balance of 0.
            If kk4 >= 0 Then
                debt4 = 0.0
                credit4 = 0.0
                For i = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    debt4 = debt4 + Val(data_row4("debt"))
                    credit4 = credit4 + Val(data_row4("credit"))
                Next
                balance4 = debt4 - credit4


            Else
                balance4 = 0.0


            End If
            ' Format returns a string that is converted back into the Decimal, so a non-zero
            ' balance keeps only the precision the count format shows.
            If balance4 <> 0 Then
                balance4 = Format(balance4, count)
            Else
                balance4 = 0.0
            End If

            ' Label89 receives the Decimal as text through implicit conversion.
            Label89.Text = balance4
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2069")
        End Try

    End Sub

End Class
