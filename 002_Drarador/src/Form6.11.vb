' Edits, creates, deletes and reloads numbered entries in the bond3 table, and keeps this form's
' controls, grid, totals and menu state in step with them. Label26_Click prepares a blank entry
' with the next order number. Label29_Click deletes the entry held in old_number, steps back one
' number and calls after_del to show it. after_del queries the rows for a number, briefly binds
' controls to the result to copy the first row's values, then unbinds them after filling lists and
' totals. Form fields such as data_set, lin, old_number, new_number and orderz carry state between
' these handlers, and after each action the upaya, upayd, upayu and upayp flags (and demo) disable
' the matching labels and menu items.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports System.IO.Ports

Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites the fixed column set of the row whose serial equals t11. oCmd.Connection must be
    ''' closed on entry, because Open throws on an already open connection. Finally closes it even
    ''' after a failure. Errors only raise a message box and are not rethrown, so the caller cannot
    ''' tell that the update failed.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t12 As String, ByVal t13 As String, ByVal t11 As Integer)

        ' The table name is concatenated into the text because a parameter cannot stand for a
        ' table. Whatever table is passed must have every column listed here.
        Dim mysql As String = "update " & table_name & " set  debt = @debt, credit = @credit, acount = @acount, declaration = @declaration, dedate = @dedate, bnote = @bnote, gacount = @gacount, bal1 = @bal1, bal2 = @bal2 " & "where  serial = @serial"

        Dim myCommand As New SqlCommand(mysql, oCmd.Connection)
        ' CStr formats the decimals as text in the current culture, so 12.5 may be sent as "12.5"
        ' or "12,5" depending on regional settings.
        myCommand.Parameters.AddWithValue("@debt", CStr(t1))
        myCommand.Parameters.AddWithValue("@credit", CStr(t2))
        ' If(x, "") turns a Nothing argument into an empty string, so the parameter is never left
        ' without a value.
        myCommand.Parameters.AddWithValue("@acount", If(t3, ""))
        myCommand.Parameters.AddWithValue("@declaration", If(t4, ""))
        myCommand.Parameters.AddWithValue("@dedate", If(t5, ""))
        myCommand.Parameters.AddWithValue("@bnote", If(t6, ""))
        myCommand.Parameters.AddWithValue("@gacount", If(t7, ""))
        myCommand.Parameters.AddWithValue("@bal1", If(t12, ""))
        myCommand.Parameters.AddWithValue("@bal2", If(t13, ""))
        myCommand.Parameters.AddWithValue("@serial", CStr(t11))
        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4802")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the chosen currency name. kk18 is the row count minus one, so only a single match
    ''' (kk18 = 0) shows its cnumber in an enabled TextBox7. No match (-1) or two matches (1) resets
    ''' the combo to bas42 and locks the rate at 1.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        Try
            strSQL18 = "select * from currency where cname = @cname"  'CSUD
            data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
            data_adapter18.SelectCommand.Parameters.AddWithValue("@cname", ComboBox11.Text)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If kk18 = 0 Then
                data_row18 = data_set18.Tables(0).Rows(kk18)
                TextBox7.Text = data_row18.Item("cnumber")
                TextBox7.Enabled = True
            Else
                ComboBox11.Text = bas42
                TextBox7.Text = 1
                TextBox7.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4656")
        End Try
    End Sub

    ''' <summary>
    ''' Refills the currency list from every currency row. If a name equals bas42, it becomes the
    ''' combo text and its cnumber fills TextBox7. If none matches, both controls keep their earlier
    ''' values.
    ''' </summary>
    Public Sub lode_comb11()
        Try
            ComboBox11.Items.Clear()

            strSQL19 = "select * from currency "  'CSUD'
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            For i = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(i)
                ComboBox11.Items.Add(data_row19.Item("cname"))
                If bas42 = data_row19.Item("cname") Then
                    ComboBox11.Text = bas42
                    TextBox7.Text = data_row19.Item("cnumber")
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4657")
        End Try
    End Sub

    Private Sub Label26_Click(sender As Object, e As EventArgs) Handles Label26.Click
        Try
            ' new_i is set before the round_data test, so it stays "n" even when the handler exits
            ' early.
            new_i = "n"
            If round_data = 2 Then
                Exit Sub
            End If
            first = 0
            Label20.Enabled = True
            ToolStripMenuItem01.Enabled = True
            Label25.Enabled = False
            Label24.Enabled = False
            Label37.Enabled = False
            ToolStripMenuItem03.Enabled = False
            ToolStripMenuItem02.Enabled = False
            ToolStripMenuItem04.Enabled = False
            ToolStripMenuItem05.Enabled = False

            DateTimePicker1.Value = new_date

            ' TextBox1 then shows new_number as it stands after this call.
            get_number("bond3")

            lin = -1
            TextBox1.Text = new_number
            Label16.Enabled = False
            Label15.Enabled = True
            Label14.Enabled = False
            Label13.Enabled = True

            ' This first query, filtered on new_number + 1, only supplies the grid's column
            ' layout; a second query further down replaces its result.
            Me.InitializeForm(" ", CSUD, "from bond3", "where bond3.bnumber =  '" & Modify_num(new_number + 1) & "'", "", "")
            Dim sql As String = ""
            For Each info As FieldInfo In m_FieldInfos
                ' Each column gets a leading comma, and Substring(1) below drops the first one:
                ' fields a and b give ",a,b" and then "a,b". With an empty m_FieldInfos,
                ' Substring(1) throws on the empty string, and the outer Try catches it.
                sql &= "," & info.DbName
                If info.DbName <> info.DisplayName Then
                    sql &= "as [" & info.DisplayName & "]"
                End If
            Next
            sql = "select " & sql.Substring(1)
            ' Pieces are joined in select, from, join, group-by, order-by order, each separated by
            ' a space, so empty members only add spaces.
            Dim cmdText As String = _
                         sql & " " & _
                         m_FromClause & " " & _
                         m_JoinClause & " " & _
                         m_GroupBy & " " & _
                         m_OrderBy

            Dim clearpool As New SqlConnection(m_ConnectString)
            clearpool.Open()
            clearpool.Close()

            ' The adapter opens and closes its own connection from m_ConnectString while it fills.
            data_adapter = New SqlDataAdapter(cmdText, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            DateTimePicker1.Value = Now
            TextBox2.Text = ""
            ComboBox19.Text = ""

            ' ComboBox3 takes rspshow when it is set, otherwise reselw.
            If rspshow = "" Then
                ComboBox3.Text = reselw
            Else
                ComboBox3.Text = rspshow
            End If
            TextBox3.Text = pay_box
            lode_comb11()
            TextBox9.Text = ""
            Dim data_view As New DataSet
            k = Val(TextBox1.Text.Trim)
            ' Reloads the grid with rows whose bkind equals the payment literal with its trailing
            ' space and whose bnumber matches the number now in TextBox1.
            Me.InitializeForm(" ", CSUD, "from bond3", "where bond3.bkind = 'دفع '  and bond3.bnumber =  '" & Modify_num(k) & "'", "", "")
            Dim data_view111 As New DataSet
            Dim sql111 As String = ""
            For Each info As FieldInfo In m_FieldInfos
                sql111 &= "," & info.DbName
                If info.DbName <> info.DisplayName Then
                    sql111 &= "as [" & info.DisplayName & "]"
                End If
            Next
            sql111 = "select " & sql111.Substring(1)
            Dim cmdText111 As String = _
                         sql111 & " " & _
                         m_FromClause & " " & _
                         m_JoinClause & " " & _
                         m_GroupBy & " " & _
                         m_OrderBy

            Dim clearpool111 As New SqlConnection(m_ConnectString)
            clearpool111.Open()
            clearpool111.Close()

            Dim data_adapter111 As New SqlDataAdapter(cmdText111, m_ConnectString)


            data_adapter111.Fill(data_view111)
            DisplayResults()
            DataGrid1.DataSource = data_view111.Tables(0)
            Dim data_table123 As DataTable = data_view111.Tables(0)
            DateTimePicker1.DataBindings.Clear()

            f = Me.DataGrid1.VisibleRowCount
            c = 0
            d = 0
            ' The totals labels restart at "00.00" and only get real values when after_del loads
            ' an existing entry.
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            Label78.Text = user_name
            Label91.Text = ""
            DomainUpDown1.Text = "1"
            ' A zero permission flag disables the matching label and menu item. demo = 1 also
            ' blocks Label20 and item 01 whatever upaya holds.
            If upaya = 0 Or demo = 1 Then
                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If
            If upayd = 0 Then
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
            End If
            If upayu = 0 Then
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
            End If

            If upayp = 0 Then
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If
            'load numbr of orders
            query69 = "select top 1 * from history order by bar DESC"  'CSUD
            ' The next order number is the highest bar in history plus one, or 1 when history is
            ' empty: a top bar of 41 shows 42.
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
            TextBox8.Text = orderz
            ' The text is converted to a number for the comparison. Non-numeric text throws and
            ' ends in the catch; a number of 1 or less disables Label15 and Label13.
            If TextBox1.Text.Trim <= 1 Then
                Label15.Enabled = False
                Label13.Enabled = False
            End If

            new_balance(pay_box)     'calculate treasury balance
            Label19.Visible = False
            ' An empty or "0" ucdp leaves pay_box in TextBox3. Otherwise ucdp is shown, and uc178
            ' = 1 locks the box and Label1.
            If ucdp = "" Or ucdp = "0" Then
                TextBox3.Text = pay_box
            Else
                TextBox3.Text = ucdp
                If uc178 = 1 Then
                    TextBox3.Enabled = False
                    Label1.Enabled = False
                Else
                    TextBox3.Enabled = True
                    Label1.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1866")
        End Try
    End Sub

    Private Sub Label29_Click(sender As Object, e As EventArgs) Handles Label29.Click
        Label40_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20
        ProgressBar1.Value = 40

        ' lin is -1 when the loaded entry had no rows, so the loop body does not run. For each row
        ' whose column 1 is not blank, the bond3 rows for old_number and that row's table are
        ' deleted. Modify_table is applied three times to get the table name.
        For i = 0 To lin
            If DataGrid1.Item(i, 1).ToString().Trim <> "" Then
                name1 = Modify_table(DataGrid1.Item(i, 1).ToString)
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)
                ' This bond3 delete uses Modify_num(old_number), while the per-row table deletes
                ' use old_number as it stands.
                delet_record("bond3", "bnumber", Modify_num(old_number), "دفع")
                delet_record(name1, "bnumber", old_number, "دفع")
            End If
        Next
        name2 = Modify_table(old_name)
        name2 = Modify_table(name2)
        name2 = Modify_table(name2)
        ' Then removes rows for old_number from old_name's table and the daily rows whose bkind is
        ' the payment literal, a space and old_number. No Try surrounds these steps, so an
        ' exception stops the sequence with the earlier deletes already executed.
        delet_record(name2, "bnumber", old_number, "دفع")
        delet_record1("daily", "bkind", "دفع " & old_number)

        ' The form steps back one number and never goes below 1: old_number 15 becomes 14, and 1
        ' becomes 0, which is then replaced by 1.
        TextBox1.Text = Val(old_number) - 1
        If TextBox1.Text = 0 Then
            TextBox1.Text = 1
        End If
        after_del(TextBox1.Text)
        get_number("bond3")

        ProgressBar1.Value = 90

        ProgressBar1.Visible = False

        Label30_Click(sender, e)
        If upaya = 0 Or demo = 1 Then
            Label20.Enabled = False
            ToolStripMenuItem01.Enabled = False
        End If
        If upayd = 0 Then
            Label24.Enabled = False
            ToolStripMenuItem03.Enabled = False
        End If
        If upayu = 0 Then
            Label25.Enabled = False
            ToolStripMenuItem02.Enabled = False
        End If
        If upayp = 0 Then
            Label37.Enabled = False
            ToolStripMenuItem05.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads entry num1 into the grid and controls. It sets lin to the last row index for
    ''' Label29_Click, or to -1 and exits early when the entry has no rows.
    ''' </summary>
    Private Sub after_del(ByVal num1 As Integer)
        k = num1
        ' Label14/16 are disabled when k equals h, and Label13/15 when it equals s.
        If k = h Then
            Label14.Enabled = False
            Label16.Enabled = False
        End If
        If k = s Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If
        Me.InitializeForm(" ", CSUD, "from bond3", "where bond3.bkind = 'دفع ' and bond3.bnumber = '" & Modify_num(k) & "'", "", "")
        'اضافة هيكلية الجدول إلى المجدول
        Dim sql As String = ""
        For Each info As FieldInfo In m_FieldInfos
            sql &= "," & info.DbName
            If info.DbName <> info.DisplayName Then
                sql &= "as [" & info.DisplayName & "]"
            End If
        Next
        sql = "select " & sql.Substring(1)
        Dim cmdText As String = _
                     sql & " " & _
                     m_FromClause & " " & _
                     m_JoinClause & " " & _
                     m_GroupBy & " " & _
                     m_OrderBy

        Dim clearpool As New SqlConnection(m_ConnectString)
        clearpool.Open()
        clearpool.Close()

        data_adapter = New SqlDataAdapter(cmdText, m_ConnectString)

        data_set = New DataSet
        data_adapter.Fill(data_set)

        data_table = data_set.Tables(0)
        ' Each binding to data_table shows the table's current row, the first one, so these
        ' controls take that row's values. The Clear calls at the end keep the text but detach the
        ' controls from the table.
        Label78.DataBindings.Clear()
        Label91.DataBindings.Clear()
        ComboBox11.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox9.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        Label78.DataBindings.Add("text", data_table, "bname")
        Label91.DataBindings.Add("text", data_table, "bon20")
        ComboBox11.DataBindings.Add("text", data_table, "bon4")
        TextBox7.DataBindings.Add("text", data_table, "bon5")
        TextBox9.DataBindings.Add("text", data_table, "bon12")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")

        If upaya = 0 Or demo = 1 Then
            Label20.Enabled = False
            ToolStripMenuItem01.Enabled = False
        End If
        If upayd = 0 Then
            Label24.Enabled = False
            ToolStripMenuItem03.Enabled = False
        End If
        If upayu = 0 Then
            Label25.Enabled = False
            ToolStripMenuItem02.Enabled = False
        End If
        If upayp = 0 Then
            Label37.Enabled = False
            ToolStripMenuItem05.Enabled = False
        End If

        DisplayResults()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim kk As Integer = data_set.Tables(0).Rows.Count - 1
        ' With no rows, editing, deleting and printing are disabled and only Label26 (new entry)
        ' stays enabled. The balance and totals below are skipped.
        If kk < 0 Then
            Label20.Enabled = False
            ToolStripMenuItem01.Enabled = False
            Label24.Enabled = False
            ToolStripMenuItem03.Enabled = False
            Label25.Enabled = False
            ToolStripMenuItem02.Enabled = False
            Label37.Enabled = False
            ToolStripMenuItem05.Enabled = False
            Label26.Enabled = True
            lin = -1
            Exit Sub
        End If

        ' This runs before TextBox3 is rebound below, so new_balance gets the account text already
        ' in the box.
        new_balance(TextBox3.Text.Trim) 'calculate treasury balance

        Label17.DataBindings.Clear()
        Label18.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        ComboBox3.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()

        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
        TextBox2.DataBindings.Add("text", data_table, "bnote")
        TextBox8.DataBindings.Add("text", data_table, "orderz")

        ComboBox19.DataBindings.Add("text", data_table, "bon1")
        ComboBox3.DataBindings.Add("text", data_table, "bon13")
        TextBox3.DataBindings.Add("text", data_table, "gacount")


        Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)

        Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)


        If kk < 0 Then
            updat = 0
            Label37.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            ToolStripMenuItem03.Enabled = False
            ToolStripMenuItem02.Enabled = False
            ToolStripMenuItem05.Enabled = False
        End If
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        ' car is read from the last row, index kk.
        data_row = data_set.Tables(0).Rows(kk)
        car = data_row.Item("carde")
        ' ListBox4 gets every row's serial, ListBox5 only the non-blank accounts. lin = kk lets
        ' the delete loop cover the same rows.
        For i = 0 To kk
            data_row = data_set.Tables(0).Rows(i)
            ListBox4.Items.Add(data_row.Item("serial"))
            If data_row.Item("acount").ToString.Trim <> "" Then ListBox5.Items.Add(data_row.Item("acount"))
        Next i
        lin = kk

        f = Me.DataGrid1.VisibleRowCount
        c = 0
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        ' c sums grid column 0 across rows 0 to kk. Val turns text that is not numeric into 0.
        For i = 0 To kk
            c = c + Val(DataGrid1.Item(i, 0).ToString)
        Next i
        Label10.Text = Format(c, count)

        'treasury balance
        Dim reserve As Decimal
        ' reserve is bal1 unless bal1 is 0, in which case it is minus bal2. hh = reserve - c: with
        ' bal1 0, bal2 500 and c 200, reserve is -500 and hh is -700, so Label12 shows 700. When
        ' hh is 0, both labels keep "00.00".
        If Val(Label18.Text) = 0 Then
            reserve = -Val(Label17.Text)
        Else
            ' The label text is converted to Decimal in the current culture.
            reserve = Label18.Text
        End If
        balance = reserve
        hh = (-c) + (reserve)
        If hh > 0 Then
            Label11.Text = Format(hh, count)
        ElseIf hh < 0 Then
            Label12.Text = Format(Math.Abs(hh), count)
        End If

        Label78.DataBindings.Clear()
        Label91.DataBindings.Clear()
        ComboBox11.DataBindings.Clear()
        TextBox7.DataBindings.Clear()
        TextBox9.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        ComboBox3.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()
        TextBox3.DataBindings.Clear()
        Label17.DataBindings.Clear()
        Label18.DataBindings.Clear()
    End Sub

    ''' <summary>
    ''' Closes GroupBox1 and clears Label28.
    ''' </summary>
    Private Sub Label30_Click(sender As Object, e As EventArgs) Handles Label30.Click
        Label40_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
        Label28.Text = ""
    End Sub

    ''' <summary>
    ''' Resets and hides GroupBox2, then re-enables Label21 and menu item 01.
    ''' </summary>
    Private Sub Label36_Click(sender As Object, e As EventArgs) Handles Label36.Click
        Label38_MouseMove(sender, Nothing)
        Label21.Enabled = True
        ToolStripMenuItem01.Enabled = True
        TextBox6.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        GroupBox2.Visible = False
    End Sub

    Private Sub ListBox3_DoubleClick(sender As Object, e As EventArgs) Handles ListBox3.DoubleClick
        ' With no selection, SelectedItem is Nothing and TextBox5 becomes empty before sfraction
        ' runs.
        Dim account As String = ListBox3.SelectedItem
        TextBox5.Text = account
        sfraction(TextBox5.Text, TextBox6.Text)
        ListBox3.Visible = False
    End Sub

    Private Sub ListBox3_Enter(sender As Object, e As EventArgs) Handles ListBox3.Enter
        ' Entering the list selects its first item. A single candidate is accepted at once, as a
        ' double-click would.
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

    Private Sub ListBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox3.KeyPress
        ' Escape (27) hides the list; Enter (13) accepts the selection like a double-click.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(27) Then
            ListBox3.Visible = False
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ListBox3_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Sets acoex to 1 when no treetable row has acom equal to acouname (Nothing is searched as
    ''' ""). When a row exists, acoex is left as it was, so callers must reset it before calling.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim data_set20 As New DataSet
        Dim Cmdtext20 As String = "select * from treetable where acom = @acom"
        Dim con20 As New SqlConnection(CSUD)
        Dim data_adapter20 As New SqlDataAdapter(Cmdtext20, CSUD)
        data_adapter20.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))
        data_set20 = New DataSet()
        data_adapter20.Fill(data_set20)
        Dim kk As Integer = data_set20.Tables(0).Rows.Count - 1
        If kk < 0 Then
            acoex = 1
        End If
    End Sub
End Class
