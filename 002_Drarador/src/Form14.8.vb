' Loads one voucher of the bond6 table, chosen by the fixed bkind value and the number Modify_num
' returns, and shows it on Form14. TextBox1_Leave, Label15_Click and Label16_Click follow the same
' path: set the number, call InitializeForm, build a select list from m_FieldInfos, fill a new
' DataSet, bind the header controls, then enable or disable labels and menu items by the ubal
' flags, demo and round_data. When urank passes the voucher's brank, they fill DataGrid1, ListBox4
' and ListBox5, compute debit, credit and balance totals, and then unbind every control.
' TextBox1_Enter only reloads the grid and recomputes the totals. The handlers share form-level
' state such as k, s, h, lin, car, balance1, first, xxxl, data_set and data_table.
Imports AxSHDocVw.AxWebBrowser
Imports ZXing
Imports ZXing.QrCode
Imports System.Runtime.InteropServices
Imports ZXing.Common
Imports System.Reflection
Imports ZXing.Maxicode.Internal
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView
Imports System.Security
Partial Public Class Form14
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs when focus leaves the number box. It first enables the usual edit labels and menu
    ''' items, and the permission checks further down can switch some of them off again.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Cursor = Cursors.WaitCursor
        ' Val reads only the leading number, so "12abc" gives 12 and text with no number gives 0.
        ' k keeps this value for Label15_Click and the query below.
        k = Val(TextBox1.Text)
        xxxl = 1
        ' Records the number exactly as typed, so code elsewhere can compare it with the box
        ' later.
        old_number = TextBox1.Text
        Label26.Enabled = True
        Label20.Enabled = False
        Label24.Enabled = True
        Label25.Enabled = True
        Label40.Enabled = True
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        MenuItem8.Enabled = True
        ' s and h are voucher numbers kept elsewhere. Reaching s disables Label13 and Label15, and
        ' reaching h disables Label14 and Label16, the same pairs the two click handlers below
        ' switch off.
        If k = s Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If

        If k = h Then
            Label14.Enabled = False
            Label16.Enabled = False
        End If

        ' The where text carries this voucher's number. The select list, the from clause and the
        ' other m_ clause fields are read only after this call, so it must come first.
        InitializeForm(" ", CSUD, "from bond6", "where bond6.bkind = 'ميزانية ' and bond6.bnumber =  '" & Modify_num(k) & "'", "", "")
        Dim select_statement As String
        ' Each field adds a leading comma, and a display name that differs from the database name
        ' is attached as a bracketed alias.
        For Each field_info As FieldInfo In m_FieldInfos
            select_statement = select_statement & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                select_statement = _
                    select_statement & "as [" & _
                    field_info.DisplayName & "]"
            End If
        Next field_info
        ' Substring(1) drops the first comma, so fields a and b become "select a,b". With no
        ' fields, select_statement stays Nothing and Substring(1) raises a NullReferenceException.
        select_statement = "select " & select_statement.Substring(1)

        ' Assemble the pieces to make the complete command.
        Dim sql As String = _
            select_statement & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy
        ' Create the connection.
        Dim db_connection As New _
            SqlClient.SqlConnection(m_ConnectString)
        db_connection.Open()

        ' Get the data.
        data_adapter = New _
            SqlClient.SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet()
        ' The adapter is built from the connection string and not from db_connection, so Fill
        ' opens and closes a connection of its own. A voucher with no rows still gives a table
        ' with zero rows.
        data_adapter.Fill(data_set)
        db_connection.Close()
        ' data_table is the form-level reference that every binding below uses, and it replaces
        ' the table from any earlier load.
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        ' Simple binding shows the current row, which is the first row of the new table.
        ' DomainUpDown1 gets brank this way so the rank check can read it.
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")

        ' Each zero permission flag switches off one label and menu pair: ubala with
        ' Label20/MenuItem7, ubald with Label24/MenuItem2, ubalu with Label25/MenuItem4, ubalp
        ' with Label40/MenuItem8. demo = 1 also blocks Label20/MenuItem7. These run after the
        ' enabling above, so they take priority.
        If ubala = 0# Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If

        If ubald = 0# Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If

        If ubalu = 0# Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ubalp = 0# Then
            Label40.Enabled = False
            MenuItem8.Enabled = False
        End If

        ' Lines, totals and edit state are loaded only when urank is at least the voucher's brank,
        ' read from the first row through the binding just added. Otherwise the grid, lists and
        ' totals are emptied and the edit controls disabled (clear_voucher), and Label78 and
        ' DomainUpDown1 stay bound to the new table.
        If urank >= DomainUpDown1.Text Then


            ' The grid is given the same table that was just filled, so grid row i lines up with
            ' data_set row i in the loops below.
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            ' round_data = 2 disables the change actions even if the flags above left them
            ' enabled.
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

            Dim marker As Integer
            ' marker is the index of the last row, and -1 when the voucher has no lines.
            marker = data_set.Tables(0).Rows.Count - 1


            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            ' In this handler the header fields are bound before the empty check, so the no-rows
            ' exit below leaves them bound. The two click handlers check for rows first.
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            ' TextBox2 is bound to the declaration column here, while the click handlers bind it
            ' to bnote.
            TextBox2.DataBindings.Add("text", data_table, "declaration")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            ' Called with the gacount value of the first row, which the binding just placed in
            ' TextBox3.
            new_balance(TextBox3.Text)
            ' "bal1".ToString.Trim is just the column name bal1. Label18 and Label17 carry the two
            ' opening-balance columns used for baa below.
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            ' Keeps the account as loaded, before any edit.
            old_name = TextBox3.Text
            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0
            ' No lines: updat, first and lin are reset, and only Label26 stays enabled among the
            ' change actions. The handler then returns with every binding still in place.
            If marker < 0 Then
                updat = 0
                first = 0
                Label40.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = True
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
                lin = -1
                Cursor = Cursors.Default
                Exit Sub
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            ' car takes the carde value of the last row.
            data_row = data_set.Tables(0).Rows(marker)
            car = data_row.Item("carde")


            ' ListBox4 and ListBox5 get the serial and acount of each row in row order, so list
            ' index i matches grid row i.
            For i = 0 To marker
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next i
            ' lin holds the last line index, the same value that Label15_Click tests with lin >
            ' -1.
            lin = marker

            first = 1
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            For i = 0 To marker

                ' Column 0 is summed into c and column 1 into d. Val turns an empty or DBNull cell
                ' into 0.
                c = c + Val(DataGrid1.Item(i, 0).ToString)
                d = d + Val(DataGrid1.Item(i, 1).ToString)
            Next


            ' "###,###" rounds to a whole number with group separators, so 1234567.6 shows as
            ' 1,234,568. A zero total formats as an empty string.
            Label9.Text = Format(c, "###,###")
            Label10.Text = Format(d, "###,###")
            Dim baa As Decimal
            ' Label18.Text is compared as a number. When bal1 is zero, bal2 is used negated as the
            ' opening balance. With bal1 0 and bal2 500, baa is -500.
            If Label18.Text = 0 Then
                baa = -Val(Label17.Text)
            Else
                baa = Label18.Text
            End If
            ' balance1 keeps the opening balance for use outside this handler.
            balance1 = baa
            ' The net is debits minus credits plus the opening balance. With c 1000, d 200 and baa
            ' -500, hh is 300.
            hh = c - d + baa
            ' A positive net goes to Label11 and a negative one to Label12 as its absolute value,
            ' so hh -300 shows 300 in Label12. Both were reset above, so only one side holds a
            ' figure.
            If hh > 0 Then
                Label11.Text = Format(hh, "###,###")
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), "###,###")
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"
            End If
            ' Removing the bindings leaves the first row's values as plain text, so later edits in
            ' these controls do not write back into data_table.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()


            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
        Else
            ' The rank check failed, so the voucher is not shown.
            clear_voucher()
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads voucher s, the number that the k = s check above pairs with Label13 and Label15.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        ' All three must hold: a number was entered, it is one past h, and the loaded voucher has
        ' lines. In that case Label20_Click runs, action is set to 2, and nothing is loaded.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Label20_Click(sender, e)
            action = 2
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        xxxl = 1
        first = 1
        ' The box is set from s, and k is not updated here.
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
        Label40.Enabled = True
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True

        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        MenuItem8.Enabled = True

        ' This query uses s, while the select building, fetch and header bindings that follow are
        ' the same as in TextBox1_Leave.
        InitializeForm(" ", CSUD, "from bond6", "where bond6.bkind = 'ميزانية ' and bond6.bnumber = '" & Modify_num(s) & "'", "", "")
        Dim select_statement As String
        For Each field_info As FieldInfo In m_FieldInfos
            select_statement = select_statement & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                select_statement = _
                    select_statement & "as [" & _
                    field_info.DisplayName & "]"
            End If
        Next field_info

        select_statement = "select " & select_statement.Substring(1)

        ' Assemble the pieces to make the complete command.
        Dim sql As String = _
            select_statement & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy
        Dim db_connection As New _
            SqlClient.SqlConnection(m_ConnectString)
        db_connection.Open()

        ' Get the data.

        data_adapter = New _
            SqlClient.SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet()
        data_adapter.Fill(data_set)
        db_connection.Close()
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")

        If ubala = 0# Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If

        If ubald = 0# Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If

        If ubalu = 0# Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ubalp = 0# Then
            Label40.Enabled = False
            MenuItem8.Enabled = False
        End If

        ' The same rank gate as in TextBox1_Leave: a failed check goes to clear_voucher.
        If urank >= DomainUpDown1.Text Then


            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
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

            Dim marker As Integer
            marker = data_set.Tables(0).Rows.Count - 1


            ' Here the empty case is handled before any edit field is bound. Every change action
            ' is turned off except Label26, and lin is set to -1.
            If marker < 0 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label40.Enabled = False
                MenuItem8.Enabled = False

                Label26.Enabled = True
                lin = -1
                Cursor = Cursors.Default
                Exit Sub
            End If
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            ' TextBox2 shows bnote in this handler.
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            new_balance(TextBox3.Text)
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            old_name = TextBox3.Text

            f = DataGrid1.VisibleRowCount

            c = 0
            d = 0

            If marker < 0 Then
                updat = 0
                Label40.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            data_row = data_set.Tables(0).Rows(marker)
            car = data_row.Item("carde")


            For i = 0 To marker

                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next i
            ' lin is set to the last row index, ready for the guard at the top of this handler.
            lin = marker


            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            For i = 0 To marker

                c = c + Val(DataGrid1.Item(i, 0).ToString)
                d = d + Val(DataGrid1.Item(i, 1).ToString)
            Next


            Label9.Text = Format(c, "###,###")
            Label10.Text = Format(d, "###,###")
            Dim baa As Decimal
            If Label18.Text = 0 Then
                baa = -Val(Label17.Text)
            Else
                baa = Label18.Text
            End If
            balance1 = baa
            hh = c - d + baa
            If hh > 0 Then
                Label11.Text = Format(hh, "###,###")
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), "###,###")
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"
            End If
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
        Else
            clear_voucher()
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads voucher h. It mirrors Label15_Click with the Label13 to Label16 enable states swapped
    ''' and without the Label20_Click guard.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click

        Cursor = Cursors.WaitCursor
        first = 1
        ' The box is set from h, and k is not updated here.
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
        Label40.Enabled = True
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True

        MenuItem4.Enabled = True
        MenuItem5.Enabled = True

        MenuItem7.Enabled = False
        MenuItem8.Enabled = True
        ' This query uses h, while the fetch, permission gating and binding that follow are the
        ' same as above.
        InitializeForm(" ", CSUD, "from bond6", "where bond6.bkind = 'ميزانية ' and bond6.bnumber = '" & Modify_num(h) & "'", "", "")
        Dim select_statement As String
        For Each field_info As FieldInfo In m_FieldInfos
            select_statement = select_statement & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                select_statement = _
                    select_statement & "as [" & _
                    field_info.DisplayName & "]"
            End If
        Next field_info

        select_statement = "select " & select_statement.Substring(1)

        ' Assemble the pieces to make the complete command.
        Dim sql As String = _
            select_statement & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy
        Dim db_connection As New _
            SqlClient.SqlConnection(m_ConnectString)
        db_connection.Open()

        ' Get the data.
        data_adapter = New _
            SqlClient.SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet()
        data_adapter.Fill(data_set)
        db_connection.Close()
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")

        If ubala = 0# Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If

        If ubald = 0# Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If

        If ubalu = 0# Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ubalp = 0# Then
            Label40.Enabled = False
            MenuItem8.Enabled = False
        End If

        ' A failed rank check clears the voucher instead of showing it.
        If urank >= DomainUpDown1.Text Then


            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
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

            Dim marker As Integer
            marker = data_set.Tables(0).Rows.Count - 1


            If marker < 0 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label40.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True
                lin = -1
                Cursor = Cursors.Default
                Exit Sub
            End If
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            ' TextBox2 shows bnote, as in Label15_Click.
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            new_balance(TextBox3.Text)
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            old_name = TextBox3.Text

            f = DataGrid1.VisibleRowCount

            c = 0
            d = 0

            If marker < 0 Then
                updat = 0
                Label40.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            data_row = data_set.Tables(0).Rows(marker)
            car = data_row.Item("carde")


            For i = 0 To marker

                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next i
            lin = marker


            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            For i = 0 To marker

                c = c + Val(DataGrid1.Item(i, 0).ToString)
                d = d + Val(DataGrid1.Item(i, 1).ToString)
            Next


            Label9.Text = Format(c, "###,###")
            Label10.Text = Format(d, "###,###")
            Dim baa As Decimal
            If Label18.Text = 0 Then
                baa = -Val(Label17.Text)
            Else
                baa = Label18.Text
            End If
            balance1 = baa
            hh = c - d + baa
            If hh > 0 Then
                Label11.Text = Format(hh, "###,###")
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), "###,###")
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"
            End If
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
        Else
            clear_voucher()
        End If
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs when focus enters the number box. It reloads the voucher for the current text and
    ''' recomputes the totals, with no rank check, no permission gating and no change to the enable
    ''' states.
    ''' </summary>
    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter

        k = Val(TextBox1.Text)
        ' The query is the same as in TextBox1_Leave, and k is refreshed from the box first.
        InitializeForm(" ", CSUD, "from bond6", "where bond6.bkind = 'ميزانية ' and bond6.bnumber =  '" & Modify_num(k) & "'", "", "")
        Dim select_statement As String
        For Each field_info As FieldInfo In m_FieldInfos
            select_statement = select_statement & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                select_statement = _
                    select_statement & "as [" & _
                    field_info.DisplayName & "]"
            End If
        Next field_info
        select_statement = "select " & select_statement.Substring(1)

        ' Assemble the pieces to make the complete command.
        Dim sql As String = _
            select_statement & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy
        ' Create the connection.
        Dim db_connection As New _
            SqlClient.SqlConnection(m_ConnectString)
        db_connection.Open()

        ' Get the data.
        data_adapter = New _
            SqlClient.SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet()
        data_adapter.Fill(data_set)
        db_connection.Close()
        ' DataGrid1 is rebound to the new table here, without regard to urank.
        DisplayResults()
        DataGrid1.DataSource = data_set.Tables(0)
        data_table = data_set.Tables(0)

        Dim marker As Integer
        marker = data_set.Tables(0).Rows.Count - 1


        ' Only DateTimePicker1 is rebound here, and this handler does not clear that binding
        ' afterwards.
        DateTimePicker1.DataBindings.Clear()

        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
        f = DataGrid1.VisibleRowCount
        c = 0
        d = 0
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"

        ' With no rows, marker is -1, the loop does not run, and the totals stay 0.
        For i = 0 To marker
            c = c + Val(DataGrid1.Item(i, 0).ToString)
            d = d + Val(DataGrid1.Item(i, 1).ToString)
        Next


        Label9.Text = Format(c, "###,###")
        Label10.Text = Format(d, "###,###")
        ' The net uses balance and not the balance1 set by the other handlers, so the result
        ' depends on whatever balance holds from code elsewhere.
        hh = c - d + balance
        If hh > 0 Then
            Label11.Text = Format(hh, "###,###")
        ElseIf hh < 0 Then
            Label12.Text = Format(Math.Abs(hh), "###,###")
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If
    End Sub

End Class
