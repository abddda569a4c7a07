' Loads and displays vouchers from table bond1 whose bkind equals a fixed value and whose bnumber
' matches a chosen number, filling DataGrid1 and totalling its first two columns. Label16_Click,
' TextBox1_Enter and Label26_Click each call InitializeForm with a where clause. Each then builds
' a select from m_FieldInfos and the m_FromClause, m_JoinClause, m_GroupBy and m_OrderBy fields,
' fills a DataSet and calls DisplayResults. They share form-level state such as h, k, lin, xxxl, c
' and d, along with the enabled state of the labels and menu items. Label26_Click prepares a blank
' voucher numbered one past the highest bnumber found by get_number. mklfa adds the typed
' ComboBox19 text to table mklfa through insert_record101 when no active row holds it.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

#Region "form3.vb"
    ''' <summary>
    ''' Opens the voucher numbered h, keeping that number in old_number and setting first and xxxl
    ''' to 1, which Label27_Click later tests. It then loads the rows, applies the permission flags
    ''' and the rank check, and fills the grid, the list boxes and the totals.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label16.Click
        Cursor = Cursors.WaitCursor
        first = 1
        TextBox1.Text = h
        xxxl = 1
        old_number = CInt(TextBox1.Text)
        Label20.Enabled = False
        Label26.Enabled = True
        Label24.Enabled = True
        Label25.Enabled = True
        Label16.Enabled = False
        Label15.Enabled = True
        Label14.Enabled = False
        Label13.Enabled = True
        Label17.Enabled = True
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        MenuItem9.Enabled = True

        ' The number is passed through Modify_num and placed inside quotes, so bnumber is matched
        ' as text.
        InitializeForm(" ", CSUD, "from bond1", _
            "where bond1.bkind = 'قيد ' and bond1.bnumber =  '" & Modify_num(h) & "'", "", "")

        ' Build a select statement from the collection of fields.
        Dim txt_fields As String
        Dim field_info As FieldInfo
        ' Each field adds ",DbName", followed by "as [DisplayName]" when the two names differ, so
        ' every column keeps its display name in the result.
        For Each field_info In m_FieldInfos
            txt_fields = txt_fields _
                & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                txt_fields = txt_fields & "as [" & field_info.DisplayName & "]"
            End If
        Next field_info
        ' Substring(1) drops the comma before the first field: fields a and b give ",a,b", then
        ' "select a,b". The loop therefore needs at least one field.
        txt_fields = "select " & txt_fields.Substring(1)

        ' Build the complete SQL command.
        Dim sql As String = txt_fields & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy

        ' Opening and closing a connection here makes a bad connection string or an unreachable
        ' server throw before the adapter is created. The adapter opens its own connection for
        ' Fill.
        Dim data_connection As New System.Data.SqlClient.SqlConnection(m_ConnectString)
        data_connection.Open()
        data_connection.Close()

        ' These are form-level fields, so later handlers work on this result. Label26_Click uses
        ' locals instead.
        data_adapter = New SqlClient.SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)

        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        ' Binding these two controls to the table shows the first row's bname and brank, and brank
        ' is needed for the rank check below.
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")

        ' A permission flag of zero disables the matching label and menu item. demo = 1 also
        ' blocks Label20 and MenuItem7.
        If (ubonda = 0) Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If
        If (ubondd = 0) Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If (ubondu = 0) Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If (ubondp = 0) Then
            Label17.Enabled = False
            MenuItem9.Enabled = False
        End If
        ' Val(" 3") gives 3, so with urank 2 the voucher is cleared and the handler stops before
        ' anything else is shown. A blank rank gives 0 and never blocks.
        If urank < Val(DomainUpDown1.Text.Trim) Then
            clear_voucher()
            Exit Sub
        End If
        DisplayResults()
        DataGrid1.DataSource = data_set.Tables(0)

        ' last_row is -1 when no row matched. In that case the action buttons are disabled,
        ' Label16 is enabled again, and lin = -1 tells Label27_Click that nothing is loaded.
        Dim last_row As Integer = data_set.Tables(0).Rows.Count - 1
        If last_row < 0 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
            Label24.Enabled = False
            MenuItem2.Enabled = False
            Label25.Enabled = False
            MenuItem4.Enabled = False
            Label17.Enabled = False
            MenuItem9.Enabled = False
            Label16.Enabled = True
            lin = -1
            Cursor = Cursors.Default
            Exit Sub
        End If
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()


        ' The header controls are bound to the table so they show the current row's values.
        ' old_orderz is read after the TextBox8 binding so it holds the loaded orderz.
        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
        TextBox2.DataBindings.Add("text", data_table, "bnote")
        TextBox8.DataBindings.Add("text", data_table, "orderz")
        old_orderz = TextBox8.Text
        ComboBox19.DataBindings.Add("text", data_table, "bon1")

        If last_row < 0 Then
            updat = 0
            Label17.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            MenuItem2.Enabled = False
            MenuItem4.Enabled = False
            MenuItem9.Enabled = False
        End If

        ListBox3.Items.Clear()
        ListBox4.Items.Clear()

        ' car is taken from the last row's carde column.
        data_row = data_set.Tables(0).Rows(last_row)
        car = data_row.Item("carde")
        ' ListBox3 and ListBox4 receive the serial and acount of every row, in row order, so an
        ' index in either list matches a grid row.
        For i = 0 To last_row
            data_row = data_set.Tables(0).Rows(i)
            ListBox3.Items.Add(data_row.Item("serial"))
            ListBox4.Items.Add(data_row.Item("acount"))
        Next
        ' lin keeps the index of the last loaded row, or -1 when there are none.
        lin = last_row
        f = DataGrid1.VisibleRowCount
        c = 0 : d = 0
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        ' c sums grid column 0 and d sums column 1 over all rows. For example, c = 1500 and d =
        ' 1000 put "1,500" in Label9, "1,000" in Label10 and "500" in Label11, while Label12 keeps
        ' "00.00". When d is larger, Label12 receives c - d as a negative number.
        For i = 0 To last_row
            c = c + DataGrid1.Item(i, 0)
            d = d + DataGrid1.Item(i, 1)
        Next
        Label9.Text = Format(c, "###,###")
        Label10.Text = Format(d, "###,###")
        If (c - d) > 0 Then
            Label11.Text = Format(c - d, "###,###")
        ElseIf (c - d) < 0 Then
            Label12.Text = Format(c - d, "###,###")
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If
        ' Clearing the bindings after the values are shown leaves the text in the controls but
        ' stops them following, or writing to, data_table.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()
        Cursor = Cursors.Default
        ' round_data = 2 disables Label20, Label24, Label25 and Label26 and their menu items, even
        ' after the permission checks above enabled some of them.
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


    End Sub

    ''' <summary>
    ''' Reloads the voucher whose number is typed in TextBox1 and stores that number in k, which
    ''' Label27_Click compares with h + 1. Val gives 0 for text that is not numeric. Unlike
    ''' Label16_Click, no permission flags or rank check are applied, and only the date is bound.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        k = Val(TextBox1.Text)

        InitializeForm(" ", CSUD, "from bond1", _
             "where bond1.bkind = 'قيد ' and bond1.bnumber =  '" & Modify_num(k) & "'", "", "")
        ' Build a select statement from the collection of fields.
        Dim txt_fields As String
        Dim field_info As FieldInfo
        For Each field_info In m_FieldInfos
            txt_fields = txt_fields _
                & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                txt_fields = txt_fields & "as [" & field_info.DisplayName & "]"
            End If
        Next field_info
        txt_fields = "select " & txt_fields.Substring(1)

        ' Build the complete SQL command.
        Dim sql As String = txt_fields & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy

        Dim data_connection As New System.Data.SqlClient.SqlConnection(m_ConnectString)
        data_connection.Open()
        data_connection.Close()


        data_adapter = New SqlClient.SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)

        Call DisplayResults()

        DataGrid1.DataSource = data_set.Tables(0)
        data_table = data_set.Tables(0)
        Dim last_row As Integer = data_set.Tables(0).Rows.Count - 1

        DateTimePicker1.DataBindings.Clear()
        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")

        f = DataGrid1.VisibleRowCount
        c = 0 : d = 0
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        For i = 0 To last_row
            c = c + DataGrid1.Item(i, 0)
            d = d + DataGrid1.Item(i, 1)
        Next
        Label9.Text = Format(c, "###,###")
        Label10.Text = Format(d, "###,###")
        If (c - d) > 0 Then
            Label11.Text = Format(c - d, "###,###")
        ElseIf (c - d) < 0 Then
            Label12.Text = Format(c - d, "###,###")
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If

    End Sub

    ''' <summary>
    ''' Each hovered action label is drawn bold and underlined. Label21_MouseMove sets all six back
    ''' to bold only.
    ''' </summary>
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label20.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        Label24.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label25.MouseMove
        Label25.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label26.MouseMove
        Label26.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label27.MouseMove
        Label27.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseMove
        Label20.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold)
        Label24.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold)
        Label25.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold)
        Label26.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold)
        Label27.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold)
        Label17.Font = New System.Drawing.Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Starts a new voucher unless round_data = 2. get_number sets new_number to the highest
    ''' bnumber, and the new number is one past it: a highest of 41 puts 42 in TextBox1. The grid is
    ''' filled from a query for that number, and the header fields are reset.
    ''' </summary>
    Private Sub Label26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label26.Click
        If round_data = 2 Then
            Exit Sub
        End If
        DateTimePicker1.Value = new_date
        Label20.Enabled = True
        Label25.Enabled = False
        Label24.Enabled = False
        Label26.Enabled = False
        Label16.Enabled = False
        Label15.Enabled = True
        Label14.Enabled = False
        Label13.Enabled = True
        MenuItem2.Enabled = False
        MenuItem3.Enabled = False
        MenuItem4.Enabled = False
        MenuItem5.Enabled = False
        MenuItem7.Enabled = True

        ' get_number must run before TextBox1 is set, because it assigns new_number. When bond1
        ' has rows it also moves h to the highest number.
        Call get_number("bond1")
        ' lin = -1 marks that the new voucher has no saved rows yet.
        lin = -1
        TextBox1.Text = new_number + 1
        InitializeForm(" ", CSUD, "from bond1", _
            "where bond1.bkind = 'قيد ' and bond1.bnumber =  '" & Modify_num(new_number + 1) & "'", "", "")

        ' Build a select statement from the collection of fields.
        Dim txt_fields As String
        Dim field_info As FieldInfo
        For Each field_info In m_FieldInfos
            txt_fields = txt_fields _
                & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                txt_fields = txt_fields & "as [" & field_info.DisplayName & "]"
            End If
        Next field_info
        txt_fields = "select " & txt_fields.Substring(1)

        ' Build the complete SQL command.
        Dim sql As String = txt_fields & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy

        Dim data_connection As New System.Data.SqlClient.SqlConnection(m_ConnectString)
        data_connection.Open()
        data_connection.Close()

        ' These locals shadow the form-level data_adapter and data_set, so those fields keep the
        ' previously loaded voucher. Only DataGrid1 receives this result.
        Dim data_adapter As New System.Data.SqlClient.SqlDataAdapter(sql, m_ConnectString)
        Dim data_set As New System.Data.DataSet
        data_adapter.Fill(data_set)
        ' Display the result.
        Call DisplayResults()
        DataGrid1.DataSource = data_set.Tables(0)
        DateTimePicker1.Value = Now()

        TextBox2.Text = ""
        ComboBox19.Text = ""
        f = DataGrid1.VisibleRowCount
        c = 0 : d = 0
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        Label9.Text = Format(c, "###,###")
        Label10.Text = Format(d, "###,###")
        Label17.Enabled = False
        Label24.Enabled = False
        Label25.Enabled = False
        MenuItem9.Enabled = False
        ' A new voucher starts with the current user_name and rank "1".
        Label78.Text = user_name
        DomainUpDown1.Text = "1"
        ' The permission flags apply here as in Label16_Click, and round_data = 2 also disables
        ' every action.
        If (ubonda = 0) Or demo = 1 Or round_data = 2 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If
        If (ubondd = 0) Or round_data = 2 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If (ubondu = 0) Or round_data = 2 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If (ubondp = 0) Or round_data = 2 Then
            Label17.Enabled = False
            MenuItem9.Enabled = False
        End If
        ' The next orderz is one past the highest bar in history, so a top bar of 57 gives 58. An
        ' empty history gives 1.
        query69 = "select top 1 * from history order by bar DESC"
        data_adapter69 = New System.Data.SqlClient.SqlDataAdapter(query69, CSUD)
        data_set69 = New System.Data.DataSet
        data_adapter69.Fill(data_set69)
        kk69 = data_set69.Tables(0).Rows.Count - 1
        If (kk69 >= 0) Then
            data_row69 = data_set69.Tables(0).Rows(kk69)
            orderz = data_row69.Item("bar")
            orderz = orderz + 1
        Else
            orderz = 1
        End If
        TextBox8.Text = orderz

    End Sub

    ''' <summary>
    ''' When a voucher was loaded (xxxl = 1), k is the number one past h, and rows exist (lin &gt;
    ''' -1), this calls Label20_Click and sets action to 3 instead of closing. In every other case
    ''' the form closes.
    ''' </summary>
    Private Sub Label27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label27.Click
        If xxxl = 1 And k = (h + 1) And lin > -1 Then
            Call Label20_Click(sender, e)
            action = 3
            Exit Sub
        End If
        xxxl = 1
        Close()
    End Sub

    ''' <summary>
    ''' Writes the chosen list item into column 2 of the current grid row. It then clears the search
    ''' text, hides GroupBox3 and moves the focus to column 3 of the same row.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim CurrentColumn As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim currentrow As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(currentrow, 2) = ListBox1.SelectedItem
        Dim ev As MouseEventArgs
        ' ev is never assigned, so Label19_MouseMove receives Nothing as its event arguments and
        ' must not read them.
        Call Label19_MouseMove(sender, ev)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = 0
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        DataGrid1.Focus()
        DataGrid1.CurrentCell = New DataGridCell(currentrow, 3)

    End Sub
    ''' <summary>
    ''' With exactly one match, entering the list accepts it at once, as a double click would. With
    ''' several matches, only the first is selected and the user must choose.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Dim CurrentColumn As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim currentrow As Integer = DataGrid1.CurrentCell.RowNumber
        Dim ev As MouseEventArgs
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                DataGrid1.Item(currentrow, 2) = ListBox1.SelectedItem
                Call Label19_MouseMove(sender, ev)
                TextBox10.Text = ""
                ListBox1.Items.Clear()
                GroupBox3.Visible = 0
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(currentrow, 3)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads every row ordered by bnumber and takes the last row's bnumber as the highest. An empty
    ''' table sets new_number to 0 and leaves h unchanged.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Dim ds As New DataSet
        Dim strSQL As String = _
        "select * from " & table_name & " order by bnumber"
        Dim cn As New SqlClient.SqlConnection(CSUD)
        Dim da As New SqlClient.SqlDataAdapter(strSQL, CSUD)
        ds = New DataSet
        da.Fill(ds)

        Dim last_row As Integer = ds.Tables(0).Rows.Count - 1
        If last_row < 0 Then
            new_number = 0
            Exit Sub
        End If

        data_row = ds.Tables(0).Rows(last_row)
        new_number = data_row.Item("bnumber")
        h = new_number
    End Sub

    ''' <summary>
    ''' Sets acoex to 1 only when no treetable row has acom equal to acouname, with Nothing treated
    ''' as "". acoex is never reset here, so callers must set it before the call.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim ds As New DataSet
        Dim strSQL As String = _
        "select * from treetable where acom = @acom"
        Dim cn As New SqlClient.SqlConnection(CSUD)
        Dim da As New SqlClient.SqlDataAdapter(strSQL, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))
        ds = New DataSet
        da.Fill(ds)

        Dim last_row As Integer = ds.Tables(0).Rows.Count - 1
        If last_row < 0 Then
            acoex = 1
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The insert lists no column names, so table_name must have exactly ten columns, and t1 to t10
    ''' fill them in order. Nothing becomes "".
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, _
        ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
        ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
        ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
        ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String
        strSQL = "insert into " & table_name & " values ( " & _
            "@t1," & _
            "@t2," & _
            "@t3," & _
            "@t4," & _
            "@t5," & _
            "@t6," & _
            "@t7," & _
            "@t8," & _
            "@t9," & _
            "@t10)"
        Dim oCmddel As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        For n As Integer = 0 To values.Length - 1
            ' The parameter names are built as @t1 to @t10 to match the placeholders in strSQL.
            oCmddel.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        ' A failed insert shows a message box and is not rethrown, so callers cannot tell it
        ' failed. Finally always closes the connection.
        Try
            oCmd.Connection.Open()
            oCmddel.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1993")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Adds the trimmed ComboBox19 text as a new row in mklfa when no row with mklfa8 = 1 already
    ''' has it as mklfa2. The combo box list is then reloaded. Blank text does nothing.
    ''' </summary>
    Public Sub mklfa()
        Try
            Dim mklfa1 As String
            Dim mklfa2 As String
            mklfa2 = ComboBox19.Text.Trim
            If mklfa2 = "" Then Exit Sub
            query20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New System.Data.SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", mklfa2)
            data_set20 = New System.Data.DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                Dim mklfa3 As String
                Dim mklfa4 As String
                Dim mklfa0 As String
                ' Rows with mklfa3 = '1' are ordered by the length of mklfa4 and then its text, so
                ' "100" sorts after "099". The new key is the last such row's mklfa1 plus 1: 41
                ' gives 42.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New System.Data.DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    mklfa0 = data_row1.Item("mklfa1") + 1
                Else
                    mklfa0 = 1
                End If
                ' mklfa4 is mklfa0 padded to three digits: 7 gives "007", 42 gives "042", 350
                ' gives "350" and 1000 gives "1000".
                If mklfa0 <= 9 Then
                    mklfa4 = "00" & mklfa0
                ElseIf mklfa0 <= 99 Then
                    mklfa4 = "0" & mklfa0
                Else
                    mklfa4 = mklfa0
                End If
                ' The new row gets mklfa3 = "1" and mklfa8 = "1", so the check above and the
                ' reload below both find it next time.
                insert_record101("mklfa", mklfa0, mklfa2, "1", mklfa4, "0", "", "1", "1", "", "")
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New System.Data.SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New System.Data.DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' The reloaded list holds the names of active rows sorted by mklfa2, with a blank
                ' first entry that is added only when at least one row exists.
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20.Item("mklfa2"))
                Next
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1994")
        End Try
    End Sub
#End Region

End Class
