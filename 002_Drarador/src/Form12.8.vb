' Loads the bill whose number follows the one in TextBox1 into this form, reading all of its line
' rows from bill4 into a DataSet. Header controls are bound to the table only long enough to copy
' the first row's values, then unbound so they hold plain text. The lines fill the grid and list
' boxes, and the totals are recomputed from the grid. Which actions stay enabled depends on the
' number's position, the permission flags and the bill's brank against urank. Form-level state
' such as k, lin, data_set, data_table, the gm_ values, old_number, old_name and wayp is left set
' for the form's other handlers.
Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves one bill forward and redraws the form; the cursor is reset to default on each of the
    ''' three exits.
    ''' </summary>
    Public Sub ng()
        Cursor = Cursors.WaitCursor
        first = 1
        ' Val turns an empty or non-numeric box into 0, so the first call from a blank box loads
        ' number 1.
        TextBox1.Text = Val(TextBox1.Text) + 1
        k = Val(TextBox1.Text)
        '16/12/2015
        xxxl = 1
        old_number = TextBox1.Text
        Label13.Enabled = False
        Label14.Enabled = True
        Label15.Enabled = True
        Label44.Enabled = True
        Label9.Enabled = True
        Label10.Enabled = True
        MenuItem2.Enabled = True
        MenuItem20.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        ' When k reaches h, Label11 and Label12 are disabled; at number 1, Label9 and Label10 are
        ' disabled instead.
        If k = h Then
            Label11.Enabled = False
            Label12.Enabled = False
        End If
        If k = 1 Then
            Label9.Enabled = False
            Label10.Enabled = False
        End If
        ' The where clause quotes the number after Modify_num; this sets m_FieldInfos,
        ' m_FromClause and the other clauses that the query below reads.
        InitializeForm(" ", CSUD, "from bill4", "where bill4.bnumber = '" & Modify_num(k) & "'", "", "")
        Dim sql As String = ""
        ' Each field adds ",name" plus a bracketed alias when its display name differs;
        ' Substring(1) then drops the leading comma.
        For Each field_info As FieldInfo In m_FieldInfos
            sql &= "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                sql &= "as [" & field_info.DisplayName & "]"
            End If
        Next
        sql = "select " & sql.Substring(1)
        Dim field_sql As String = sql
        ' m_JoinClause, m_GroupBy and m_OrderBy are appended in that order after the FROM clause;
        ' an empty clause adds only spaces.
        Dim data_sql As String = field_sql & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        Dim data_connection As New SqlConnection(m_ConnectString)
        data_adapter = New SqlDataAdapter(data_sql, m_ConnectString)
        data_set = New DataSet
        ' Fill opens and closes its own connection from m_ConnectString; data_connection is never
        ' opened here.
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        ' Binding shows the current row, row 0, so bname and brank come from the first line row of
        ' the bill.
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        ' Each flag set to 0 turns off one action pair (label and menu item), and demo = 1 also
        ' turns off the Label13 pair.
        If urebuya = 0 Or demo = 1 Then
            Label13.Enabled = False
            MenuItem7.Enabled = False
        End If
        If urebuyd = 0 Then
            Label14.Enabled = False
            MenuItem2.Enabled = False
        End If
        If urebuyu = 0 Then
            Label15.Enabled = False
            MenuItem4.Enabled = False
        End If
        If urebuyp = 0 Then
            Label44.Enabled = False
            MenuItem20.Enabled = False
        End If
        ' When urank is below the bill's brank, the bill is not shown; the form is reset to an
        ' empty entry state and the method returns before any line is loaded.
        If urank < DomainUpDown1.Text Then
            Label13.Enabled = True
            come = 1
            Label12.Enabled = False
            Label14.Enabled = False
            Label15.Enabled = False
            Label44.Enabled = False
            Label13.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
            MenuItem20.Enabled = False
            DateTimePicker1.Value = new_date
            TextBox2.Text = ""
            ComboBox2.Text = sto
            If repayw <> " " Then
                ComboBox1.Text = repayw
            End If
            TextBox3.Text = ""
            ComboBox2.Text = ListBox4.Items.Item(0)
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = "0"
            TextBox7.Text = ""
            Label2.Text = "0"
            Label22.Text = "0"
            Label23.Text = "0"
            Label24.Text = "0"
            If rbdis = 0 Then
                RadioButton1.Checked = True
            ElseIf rbdis = 1 Then
                RadioButton3.Checked = True
            ElseIf rbdis = 2 Then
                RadioButton4.Checked = True
            End If

            Label29.Text = "0"
            TextBox8.Text = "0"
            Label48.Text = "0"
            ComboBox4.Text = ""
            ComboBox7.Text = m_rebuy
            ComboBox8.Text = m_fdis_r
            ComboBox9.Text = m_tran_rb

            ' The gm_ values copy the defaults just placed in ComboBox7 to ComboBox9, so they
            ' match what the form now shows.
            gm_center = ComboBox7.Text
            gm_discount = ComboBox8.Text
            gm_tran = ComboBox9.Text
            ' For the cash payment way, the opposite account comes from repaybox and focus goes to
            ' TextBox3; otherwise the account is left blank and focus goes to TextBox2.
            If repayw = "نقدي" Then
                ComboBox4.Text = repaybox
                TextBox3.Focus()
            Else

                ComboBox4.Text = ""

                TextBox2.Focus()
            End If
            DataGrid1.DataSource = Nothing
            ListBox3.Items.Clear()
            ListBox7.Items.Clear()
            ListBox13.Items.Clear()
            ' lin = -1 tells later code that there are no line rows loaded.
            lin = -1
            Cursor = Cursors.Default
            Return
        End If


        ' use_kind picks which column layout routine runs; DisplayResults55 runs as an extra step
        ' when use_valid is 1.
        If use_kind = 0 Then
            DisplayResults()
        ElseIf use_kind = 1 Then
            DisplayResults1()
        End If
        If use_valid = 1 Then
            DisplayResults55()
        End If
        Dim row4 As DataRow
        ' Each nonzero amount is rewritten as text in the count format; zero values stay
        ' unformatted.
        For row_index As Integer = 0 To data_set.Tables(0).Rows.Count - 1
            row4 = data_set.Tables(0).Rows(row_index)
            If Val(row4.Item("a_out")) <> 0 Then row4.Item("a_out") = Format(Val(row4.Item("a_out")), count)
            If Val(row4.Item("ppu")) <> 0 Then row4.Item("ppu") = Format(Val(row4.Item("ppu")), count)
            If Val(row4.Item("msum")) <> 0 Then row4.Item("msum") = Format(Val(row4.Item("msum")), count)
            If Val(row4.Item("discount")) <> 0 Then row4.Item("discount") = Format(Val(row4.Item("discount")), count)
        Next
        DataGrid1.DataSource = data_set.Tables(0)

        ' round_data = 2 leaves the bill read-only by disabling the edit, delete and add actions.
        If round_data = 2 Then
            Label13.Enabled = False
            Label14.Enabled = False
            Label15.Enabled = False
            MenuItem2.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
        End If
        DateTimePicker1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        ComboBox1.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        TextBox3.DataBindings.Add("text", data_table, "declaration")
        TextBox8.DataBindings.Clear()
        ComboBox4.DataBindings.Clear()
        ComboBox7.DataBindings.Clear()
        ComboBox8.DataBindings.Clear()
        ComboBox9.DataBindings.Clear()
        ComboBox4.DataBindings.Add("text", data_table, "opp_aco")
        ComboBox7.DataBindings.Add("text", data_table, "m_center")
        ComboBox8.DataBindings.Add("text", data_table, "m_discount")
        ComboBox9.DataBindings.Add("text", data_table, "m_tran")
        gm_center = ComboBox7.Text
        gm_discount = ComboBox8.Text
        gm_tran = ComboBox9.Text

        DateTimePicker1.DataBindings.Add("text", data_table, "bdate")
        TextBox2.DataBindings.Add("text", data_table, "acount")
        ComboBox1.DataBindings.Add("text", data_table, "payway")
        TextBox6.DataBindings.Add("text", data_table, "fdiscount")
        TextBox7.DataBindings.Add("text", data_table, "scubnum")
        TextBox8.DataBindings.Add("text", data_table, "transport")
        TextBox4.DataBindings.Clear()
        TextBox4.DataBindings.Add("text", data_table, "place")
        ' ComboBox2 takes the place value that TextBox4 has just read through its binding.
        ComboBox2.Text = TextBox4.Text.Trim
        new_balance(TextBox2.Text.Trim, TextBox1.Text)
        Label29.DataBindings.Clear()
        Label29.DataBindings.Add("text", data_table, "aco_bal")
        ' Label29 and the two text boxes are formatted only after binding has filled them.
        If Val(Label29.Text) <> 0 Then Label29.Text = Format(Val(Label29.Text), count)
        If Val(TextBox6.Text) <> 0 Then TextBox6.Text = Format(Val(TextBox6.Text), count)
        If Val(TextBox8.Text) <> 0 Then TextBox8.Text = Format(Val(TextBox8.Text), count)
        wayp = ComboBox1.Text
        old_name = TextBox2.Text
        ListBox3.Items.Clear()
        ListBox7.Items.Clear()
        ListBox13.Items.Clear()
        ' With no rows, every action is disabled and lin becomes -1; the bindings set above are
        ' not cleared on this exit.
        Dim last_row As Integer = data_set.Tables(0).Rows.Count - 1
        If last_row < 0 Then
            Label13.Enabled = False
            MenuItem7.Enabled = False
            Label14.Enabled = False
            MenuItem2.Enabled = False
            Label15.Enabled = False
            MenuItem4.Enabled = False
            Label44.Enabled = False
            MenuItem20.Enabled = False
            lin = -1
            Cursor = Cursors.Default
            Return
        End If
        '14/10 2014
        For j = 0 To last_row
            ' Each line's material goes to new_mat and to ListBox13, and its serial goes to
            ' ListBox7, in row order.
            data_row = data_set.Tables(0).Rows(j)
            new_mat(data_row.Item("material"))
            ListBox13.Items.Add(data_row.Item("material"))
            ListBox7.Items.Add(data_row.Item("serial"))
        Next
        '17/12/2014
        lin = last_row
        ' The carde value and the discount kind come from the last row; diskind 0, 1 and 2 select
        ' RadioButton1, 3 and 4.
        data_row = data_set.Tables(0).Rows(lin)
        car = data_row.Item("carde")
        If data_row.Item("diskind") = 0 Then
            RadioButton1.Checked = True
        ElseIf data_row.Item("diskind") = 1 Then
            RadioButton3.Checked = True
        ElseIf data_row.Item("diskind") = 2 Then
            RadioButton4.Checked = True
        End If
        ' Label48 shows the line count, one more than the last row index.
        Label48.Text = lin + 1
        d = 0
        dis = 0
        ' When ch1 is 1, column 5 is a percent of column 4; for example, rows (100, 10) and (50,
        ' 20) give a discount of 10 + 10 = 20.
        If ch1 = 1 Then
            For i = 0 To lin
                dis = dis + Val(DataGrid1.Item(i, 4).ToString) * Val(DataGrid1.Item(i, 5).ToString) / 100
                d = dis
            Next
        End If
        ' When ch1 is 0, column 5 is already an amount and is summed directly.
        If ch1 = 0 Then
            For i = 0 To lin
                dis = dis + Val(DataGrid1.Item(i, 5))
                d = dis
            Next
        End If

        ' The gross total c is the sum of column 4; in the example above it is 150.
        c = 0
        For i = 0 To lin
            c = c + Val(DataGrid1.Item(i, 4).ToString)
        Next
        Label22.Text = c
        Label23.Text = d
        ' The whole-bill discount from TextBox6 is added to the line discounts; with 5 it gives
        ' 25, and Label24 shows 150 - 25 = 125.
        Label2.Text = Val(TextBox6.Text) + Val(Label23.Text)
        Label24.Text = Val(Label22.Text) - Val(Label2.Text)
        ' Removing every binding keeps the copied values as plain text, so later row changes or
        ' edits do not write through to data_table.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox1.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        TextBox4.DataBindings.Clear()
        Label29.DataBindings.Clear()
        ComboBox4.DataBindings.Clear()
        ComboBox7.DataBindings.Clear()
        ComboBox8.DataBindings.Clear()
        ComboBox9.DataBindings.Clear()
        Cursor = Cursors.Default
    End Sub
End Class
