' Loads invoice number 1 from the bill4 table into the form and sets which actions are available.
' cd builds a select list from m_FieldInfos and fills data_set through a SqlDataAdapter. It then
' binds form controls to data_table to copy the first row's header values and clears those
' bindings again. Permission flags, the invoice rank compared with urank, and round_data decide
' which labels and menu items stay enabled. Item rows go to DataGrid1 and the list boxes, totals
' come from grid columns 4 and 5, and lin keeps the last row index so the next call can skip the
' reload.
Imports System.Management
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing.Point
Imports System.IO.Ports
Imports Microsoft.Reporting.WinForms
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ' These variables define the database query that will be displayed.

    ' This takes a collection of FieldInfo objects.

    ' Holds retrieved data.

    ''' <summary>
    ''' Opens invoice number 1 in the form. Its returns, the early one included, restore the
    ''' default cursor.
    ''' </summary>
    Sub cd()
        Me.Cursor = Cursors.WaitCursor
        ' When xxxl is already 1, k equals h + 1 and lin is not negative, the call sets action to
        ' 2 and returns without querying again. Because the empty-result path below sets lin to
        ' -1, an invoice that had no rows is always queried again.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            action = 2
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' k is taken from TextBox1 after it is set, so k is 1 for the label tests that follow.
        xxxl = 1 : first = 1
        TextBox1.Text = 1
        k = Val(TextBox1.Text)
        old_number = TextBox1.Text
        Label13.Enabled = False
        Label14.Enabled = True
        Label15.Enabled = True
        Label44.Enabled = True
        Label12.Enabled = True
        Label9.Enabled = False
        Label11.Enabled = True
        Label10.Enabled = False
        ' With h at 1 or less, Label11 and Label12 are turned off again right after being enabled.
        ' With h at 5 they stay on.
        If k >= h Then
            Label11.Enabled = False
            Label12.Enabled = False
        End If
        If k = 1 Then
            Label9.Enabled = False
            Label10.Enabled = False
        End If
        MenuItem2.Enabled = True
        MenuItem20.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        ' InitializeForm receives the from and where clauses for bill4. The loop below reads
        ' m_FieldInfos, so InitializeForm must run first.
        InitializeForm(" ", CSUD, "from bill4", "where bill4.bnumber = " & "'" & Modify_num(TextBox1.Text) & "'", "", "")
        Dim query As String
        ' Each field adds ",DbName", plus " as [DisplayName]" when the two names differ.
        ' Substring(1) then drops the leading comma, so two fields a and b give "select a,b".
        For Each field_info As FieldInfo In m_FieldInfos
            query &= "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then _
                query &= " as [" & field_info.DisplayName & "]"
        Next field_info
        query = "select " & query.Substring(1)
        ' The select list is joined with m_FromClause, m_JoinClause, m_GroupBy and m_OrderBy, in
        ' that order.
        Dim sql As String = query & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
        Dim data_connection As New SqlClient.SqlConnection(m_ConnectString)
        data_adapter = New System.Data.SqlClient.SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet()
        data_adapter.Fill(data_set)

        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        ' These bindings read the first row of data_table. DomainUpDown1 needs the brank value
        ' before the rank test below.
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        '..................................................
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

        ' When urank is below the invoice's brank, the invoice data is not shown. Every action is
        ' disabled, come is set to 1, and the header fields are reset to the defaults held in
        ' new_date, sto, repayw, m_rebuy, m_fdis_r, m_tran_rb and rbdis.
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
            If repayw <> " " Then ComboBox1.Text = repayw
            TextBox3.Text = ""
            ComboBox2.Text = ListBox4.Items(0)
            TextBox4.Text = "" : TextBox5.Text = "" : TextBox6.Text = "0" : TextBox7.Text = ""
            Label2.Text = "0" : Label22.Text = "0" : Label23.Text = "0" : Label24.Text = "0"
            ComboBox7.Text = m_rebuy
            ComboBox8.Text = m_fdis_r
            ComboBox9.Text = m_tran_rb
            gm_center = ComboBox7.Text
            gm_discount = ComboBox8.Text
            gm_tran = ComboBox9.Text
            If rbdis = 0 Then
                RadioButton1.Checked = True
            ElseIf rbdis = 1 Then
                RadioButton3.Checked = True
            ElseIf rbdis = 2 Then
                RadioButton4.Checked = True
            End If
            Label29.Text = "0" : TextBox8.Text = "0"
            Label48.Text = "0"
            ComboBox4.Text = ""
            ' Focus goes to TextBox3 when repayw equals the literal compared here, and to TextBox2
            ' otherwise.
            If repayw = "نقدي" Then
                ComboBox4.Text = repaybox
                TextBox3.Focus()
            Else
                ComboBox4.Text = ""
                TextBox2.Focus()
            End If
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        '....................
        If use_kind = 0 Then
            DisplayResults()
        ElseIf use_kind = 1 Then
            DisplayResults1()
        End If
        If use_valid = 1 Then
            DisplayResults55()
        End If
        Dim row As DataRow
        Dim r As Integer
        ' Nonzero amounts are rewritten with the count format string. Zero values are left as
        ' stored.
        For r = 0 To data_set.Tables(0).Rows.Count - 1
            row = data_set.Tables(0).Rows(r)
            If Val(row.Item("a_out")) <> 0 Then
                row.Item("a_out") = Format(Val(row.Item("a_out")), count)
            End If
            If Val(row.Item("ppu")) <> 0 Then
                row.Item("ppu") = Format(Val(row.Item("ppu")), count)
            End If
            If Val(row.Item("msum")) <> 0 Then
                row.Item("msum") = Format(Val(row.Item("msum")), count)
            End If
            If Val(row.Item("discount")) <> 0 Then
                row.Item("discount") = Format(Val(row.Item("discount")), count)
            End If
        Next r
        ' Fill the DataGrid's DataSource.
        DataGrid1.DataSource = data_set.Tables(0)

        ' When round_data is 2, the add, delete and update actions stay disabled even for a
        ' permitted user.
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
        ComboBox7.DataBindings.Add("text", data_table, "m_center")
        ComboBox8.DataBindings.Add("text", data_table, "m_discount")
        ComboBox9.DataBindings.Add("text", data_table, "m_tran")
        ' The gm_ values are read right after their combo boxes are bound, so they hold the values
        ' of the loaded invoice.
        gm_center = ComboBox7.Text
        gm_discount = ComboBox8.Text
        gm_tran = ComboBox9.Text
        ComboBox4.DataBindings.Add("text", data_table, "opp_aco")
        DateTimePicker1.DataBindings.Add("text", data_table, "bdate")
        TextBox2.DataBindings.Add("text", data_table, "acount")
        ComboBox1.DataBindings.Add("text", data_table, "payway")
        TextBox6.DataBindings.Add("text", data_table, "fdiscount")
        TextBox7.DataBindings.Add("text", data_table, "scubnum")
        TextBox8.DataBindings.Add("text", data_table, "transport")
        TextBox4.DataBindings.Clear()
        TextBox4.DataBindings.Add("text", data_table, "place")
        ComboBox2.Text = TextBox4.Text.Trim
        ' new_balance is called after TextBox2 has taken the bound acount value.
        new_balance(TextBox2.Text.Trim, TextBox1.Text)

        Label29.DataBindings.Clear()
        Label29.DataBindings.Add("text", data_table, "aco_bal")

        '........

        If Val(Label29.Text) <> 0 Then
            Label29.Text = Format(Val(Label29.Text), count)
        End If
        If Val(TextBox6.Text) <> 0 Then
            TextBox6.Text = Format(Val(TextBox6.Text), count)
        End If
        If Val(TextBox8.Text) <> 0 Then
            TextBox8.Text = Format(Val(TextBox8.Text), count)
        End If
        wayp = ComboBox1.Text
        old_name = TextBox2.Text
        '........................
        ListBox3.Items.Clear()
        ListBox7.Items.Clear()
        ListBox13.Items.Clear()

        ' With no rows, every action is disabled, lin becomes -1 and the method returns before the
        ' totals are worked out.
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
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' For each row, new_mat is called with its material. ListBox13 and ListBox7 receive the
        ' material and serial in the same order, so their indices match the grid rows.
        For j = 0 To last_row
            data_row = data_set.Tables(0).Rows(j)
            new_mat(data_row("material"))
            ListBox13.Items.Add(data_row("material"))
            ListBox7.Items.Add(data_row("serial"))
        Next j
        lin = last_row
        ' carde and diskind are taken from the last row. diskind 0, 1 or 2 picks RadioButton1, 3
        ' or 4.
        data_row = data_set.Tables(0).Rows(last_row)
        car = data_row("carde")

        If data_row("diskind") = 0 Then
            RadioButton1.Checked = True
        ElseIf data_row("diskind") = 1 Then
            RadioButton3.Checked = True
        ElseIf data_row("diskind") = 2 Then
            RadioButton4.Checked = True
        End If

        ' Label48 shows the row count, which is last_row + 1.
        Label48.Text = last_row + 1
        d = 0 : dis = 0
        ' When ch1 is 1, column 5 is read as a percentage of column 4, so 200 and 10 add 20. When
        ' ch1 is 0, column 5 is added as an amount.
        If ch1 = 1 Then
            For i = 0 To last_row
                dis += Val(DataGrid1.Item(i, 4).ToString) * Val(DataGrid1.Item(i, 5).ToString) / 100
                d = dis
            Next i
        End If
        If ch1 = 0 Then
            For i = 0 To last_row
                dis += Val(DataGrid1.Item(i, 5))
                d = dis
            Next i
        End If
        ' c sums column 4 of every row.
        c = 0
        For i = 0 To last_row
            c += (Val(DataGrid1.Item(i, 4).ToString))
        Next i

        Label22.Text = c
        Label23.Text = d
        ' Label2 is the invoice discount in TextBox6 plus the row discounts, and Label24 is the
        ' total minus Label2. For example, with c = 500, d = 20 and TextBox6 = 30, Label2 is 50
        ' and Label24 is 450.
        Label2.Text = Val(TextBox6.Text) + Val(Label23.Text)
        Label24.Text = Val(Label22.Text) - Val(Label2.Text)
        ' All bindings are cleared so that the copied values stay in the controls as plain text,
        ' no longer tied to data_table.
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
        Me.Cursor = Cursors.Default
    End Sub


End Class
