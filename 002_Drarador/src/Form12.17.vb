' Resets Form12 to a new, empty bill and handles picking an account and an item for it. rer takes
' the next number from bill4, loads that bill's rows into DataGrid1, resets the input fields and
' then applies the user's permission flags. The account box TextBox2 searches treetable and offers
' matches in ListBox2. Choosing an account calls new_balance, which reads that account's own table
' to show its balance in Label29 and matching serials in ListBox8. Choosing an item from ListBox1
' calls new_mat and new_matprice and then fills the current grid row. These handlers share
' form-level state such as data_set, data_row, y, acount_exist and the use_kind and use_valid
' flags.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.SqlTypes
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

#Region " Add functionallity to the DataGrid Component "

    Public Sub rer()
        ' When round_data is 2 the form is left exactly as it is.
        If round_data = 2 Then Exit Sub
        first = 0
        Dim r As Integer
        Dim str As String
        Dim source_str As String
        Label13.Enabled = True
        get_number("bill4")
        lin = -1
        ' The bill being prepared is one past the number get_number returned, and the same number
        ' filters the grid query below.
        Me.TextBox1.Text = new_number + 1
        Label13.Enabled = True
        come = 1
        Label12.Enabled = False

        Label14.Enabled = False
        Label15.Enabled = False
        Label44.Enabled = False
        Label9.Enabled = True
        Label11.Enabled = False
        Label10.Enabled = True
        MenuItem2.Enabled = False
        MenuItem3.Enabled = False
        MenuItem4.Enabled = False
        MenuItem5.Enabled = False
        MenuItem7.Enabled = True
        MenuItem20.Enabled = False
        Me.DateTimePicker1.Value = new_date

        InitializeForm(" ", CSUD, "from bill4", "where bill4.bnumber = '" & Modify_num(new_number + 1) & "'", "", "")

        str = ""
        ' Builds the select list from m_FieldInfos, adding an alias only when the display name
        ' differs from the column name.
        For Each field_info As FieldInfo In m_FieldInfos
            str &= ("," & field_info.DbName)
            If field_info.DbName <> field_info.DisplayName Then _
            str = str & " as [" & field_info.DisplayName & "]"
        Next field_info

        ' Substring(1) drops the leading comma: fields a and b shown as [B] give ",a,b as [B]",
        ' which becomes "select a,b as [B]". At least one field is needed, because Substring(1) on
        ' an empty string throws.
        str = "select " & str.Substring(1)

        source_str = str & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
        Dim data_connection As New System.Data.SqlClient.SqlConnection(m_ConnectString)
        ' The adapter opens and closes its own connection from the connection string during Fill.
        data_adapter = _
        New System.Data.SqlClient.SqlDataAdapter(source_str, m_ConnectString)
        data_set = New System.Data.DataSet()
        data_adapter.Fill(data_set)

        ' use_kind picks which display routine shapes the grid; any value other than 0 or 1 calls
        ' neither.
        If use_kind = 0 Then
            DisplayResults()
        ElseIf use_kind = 1 Then
            DisplayResults1()
        End If

        If use_valid = 1 Then
            DisplayResults55()
        End If
        Dim oRow As System.Data.DataRow
        ' Each nonzero amount is rewritten as text in the format held in count. Zeros, and text
        ' that Val reads as 0, are left unchanged.
        For r = 0 To data_set.Tables(0).Rows.Count - 1

            oRow = data_set.Tables(0).Rows(r)
            If Val(oRow("a_out")) <> 0 Then
                oRow("a_out") = Format(Val(oRow("a_out")), count)
            End If

            If Val(oRow("ppu")) <> 0 Then
                oRow("ppu") = Format(Val(oRow("ppu")), count)
            End If

            If Val(oRow("msum")) <> 0 Then
                oRow("msum") = Format(Val(oRow("msum")), count)
            End If

            If Val(oRow("discount")) <> 0 Then
                oRow("discount") = Format(Val(oRow("discount")), count)
            End If


        Next r


        If Val("aco_bal") <> 0 Then
            oRow("aco_bal") = Format(Val("aco_bal"), count)
        End If

        If Val(TextBox6.Text) <> 0 Then
            TextBox6.Text = Format(Val(TextBox6.Text), count)
        End If

        If Val(TextBox8.Text) <> 0 Then
            TextBox8.Text = Format(Val(TextBox8.Text), count)
        End If


        DataGrid1.DataSource = data_set.Tables(0)
        data_table = data_set.Tables(0)
        Me.TextBox2.Text = ""
        ' ComboBox2 is set twice; the first entry of ListBox4 is what stays.
        ComboBox2.Text = sto
        If repayw <> " " Then
            ComboBox1.Text = repayw
        End If
        Me.TextBox3.Text = ""
        ComboBox2.Text = Me.ListBox4.Items(0)
        Me.TextBox4.Text = ""
        Me.TextBox5.Text = ""
        Me.TextBox6.Text = "0"
        Me.TextBox7.Text = ""
        Me.Label2.Text = "0"
        Me.Label22.Text = "0"
        Me.Label23.Text = "0"
        Me.Label24.Text = "0"
        ComboBox7.Text = m_rebuy
        ComboBox8.Text = m_fdis_r
        ComboBox9.Text = m_tran_rb
        If rbdis = 0 Then
            RadioButton1.Checked = True
        ElseIf rbdis = 1 Then
            RadioButton3.Checked = True
        ElseIf rbdis = 2 Then
            RadioButton4.Checked = True
        End If
        ' TextBox2 was just cleared, so new_balance takes its empty-account branch: Label29 shows
        ' 0000 and focus moves to TextBox7 until the branch below moves it again.
        new_balance(TextBox2.Text.Trim, Me.TextBox1.Text)
        TextBox8.Text = "0"
        Label48.Text = "0"
        ComboBox4.Text = ""
        car = 0

        ' A cash payment fills ComboBox4 from repaybox and starts at TextBox3; any other payment
        ' kind clears ComboBox4 and starts at the account box.
        If repayw = "نقدي" Then
            ComboBox4.Text = repaybox
            TextBox3.Focus()
        Else
            ComboBox4.Text = ""
            TextBox2.Focus()
        End If

        If rbbar = 1 Then
            DataGrid1.Select()
            DataGrid1.CurrentCell = New DataGridCell(0, 0)
        End If

        Label78.Text = user_name

        DomainUpDown1.Text = "1"

        ListBox3.Items.Clear()
        ' The permission checks run last so that a zero flag overrides the enabling done earlier
        ' in this method.
        If urebuya = 0 Or demo = 1 Or round_data = 2 Then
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
    End Sub

#End Region

    ''' <summary>
    ''' Leaving the account box resolves the typed text against treetable with a contains-search
    ''' over rows whose cchek is 1.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As System.EventArgs) Handles TextBox2.Leave
        Try

            ' An empty box is allowed and changes nothing.
            If Me.TextBox2.Text.Trim = "" Then
                Exit Sub
            End If

            Dim Local_ds As DataSet
            Dim Local_dt As DataTable
            Dim Local_da As SqlClient.SqlDataAdapter
            Dim Local_dv As DataView
            Dim Local_row_cnt As Integer
            Dim Local_name As String
            Dim Sql_str As String
            Local_ds = New DataSet

            Local_name = Me.TextBox2.Text.Trim
            ListBox2.Items.Clear()
            Sql_str = "select * from treetable where acom like @acom and cchek = 1 order by aname asc"
            Local_da = New SqlClient.SqlDataAdapter(Sql_str, CSUD)
            ' The parameter keeps the text out of the SQL, but a typed % or _ still acts as a LIKE
            ' wildcard.
            Local_da.SelectCommand.Parameters.AddWithValue("@acom", "%" & Local_name & "%")

            Local_da.TableMappings.Add("Table", "treetable")

            Local_da.Fill(Local_ds)

            Local_dt = Local_ds.Tables("treetable")
            Local_dv = New DataView(Local_dt)
            'Determine how many records are in the table.
            Local_row_cnt = Local_ds.Tables("treetable").Rows.Count - 1
            If Local_row_cnt < 0 Then
                ' acount_exist is set by TextBox2_TextChanged when no account contains the text;
                ' only then does the GroupBox12 panel appear.
                If acount_exist = 1 Then
                    ListBox2.Visible = False
                    GroupBox12.Visible = True
                    GroupBox12.BringToFront()
                    Button20.Select()

                End If
                Exit Sub
            ElseIf Local_row_cnt = 0 Then
                ' With a single match the partial text is replaced by the full acom value and the
                ' balance is refreshed.
                data_row = Local_ds.Tables("treetable").Rows.Item(Local_row_cnt)
                TextBox2.Text = data_row("acom")
                new_balance(TextBox2.Text, Me.TextBox1.Text)
                ListBox2.Visible = False
                ' For a deferred payment ("آجل") the account also becomes the ComboBox4 entry.
                If ComboBox1.Text = "آجل" Then
                    ComboBox4.Text = TextBox2.Text
                End If
                TextBox7.Focus()
            ElseIf Local_row_cnt > 0 Then

                ' With several matches the user picks from ListBox2, which takes focus.
                For i = 0 To Local_row_cnt

                    data_row = Local_ds.Tables("treetable").Rows.Item(i)
                    Me.ListBox2.Items.Add(data_row("acom"))
                Next i
                Me.ListBox2.Visible = True
                Me.ListBox2.Focus()
            End If

        Catch myerror As System.Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2068")
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every keystroke. An exact match hides the suggestions; otherwise a contains-search
    ''' refills ListBox2.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            Dim Local_ds As New DataSet
            Dim Local_dt As DataTable
            Dim Local_da As SqlClient.SqlDataAdapter
            Dim Local_row_cnt As Integer
            Dim Local_i As Integer
            Dim Local_name As String
            Dim Sql_str As String
            If Me.TextBox2.Text.Trim = "" Then
                Me.ListBox2.Visible = False
                Exit Sub
            End If
            Local_name = Me.TextBox2.Text.Trim
            Me.ListBox2.Items.Clear()
            Sql_str = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
            Local_da = _
              New SqlClient.SqlDataAdapter(Sql_str, CSUD)
            Local_da.SelectCommand.Parameters.AddWithValue("@acom", Local_name)

            Local_da.TableMappings.Add("Table", "treetable")
            Local_da.Fill(Local_ds)

            Local_dt = Local_ds.Tables("treetable")

            'Determine how many records are in the table.
            Local_row_cnt = Local_ds.Tables("treetable").Rows.Count - 1

            ' Exactly one exact match means the account is already complete. Zero or several exact
            ' matches fall through to the contains-search.
            If Local_row_cnt = 0 Then
                Me.ListBox2.Visible = False
                Exit Sub
            End If

            Sql_str = "select * from treetable where acom like @acom and cchek = 1 order by aname asc"
            Local_da = _
              New SqlClient.SqlDataAdapter(Sql_str, CSUD)
            Local_da.SelectCommand.Parameters.AddWithValue("@acom", "%" & Local_name & "%")

            Local_da.TableMappings.Add("Table", "treetable")
            Local_ds = New DataSet
            Local_da.Fill(Local_ds)

            Local_dt = Local_ds.Tables("treetable")

            'Determine how many records are in the table.
            Local_row_cnt = Local_ds.Tables("treetable").Rows.Count - 1
            ' No account contains the text. The caret is kept at the end so typing can go on, and
            ' acount_exist is set for TextBox2_Leave.
            If Local_row_cnt < 0 Then
                Me.ListBox2.Visible = False
                TextBox2.Focus()
                TextBox2.SelectionStart = Me.TextBox2.Text.Length
                acount_exist = 1
                Exit Sub
            ElseIf Local_row_cnt >= 0 Then
                For Local_i = 0 To Local_row_cnt
                    data_row = Local_ds.Tables("treetable").Rows.Item(Local_i)
                    Me.ListBox2.Items.Add(data_row("acom"))
                Next Local_i
                ' The list is shown and brought forward without taking focus, so the user keeps
                ' typing in TextBox2.
                Me.ListBox2.Visible = True
                Me.ListBox2.BringToFront()
            End If

        Catch myerror As System.Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2067")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox2.DoubleClick
        ListBox2.Visible = False
        ' Setting TextBox2.Text raises TextBox2_TextChanged, which can show ListBox2 again, so the
        ' list is hidden once more after new_balance.
        Me.TextBox2.Text = Me.ListBox2.SelectedItem
        If ComboBox1.Text = "آجل" Then
            ComboBox4.Text = TextBox2.Text
        End If
        new_balance(TextBox2.Text, Me.TextBox1.Text)
        ListBox2.Visible = False
        TextBox7.Focus()
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As System.EventArgs) Handles ListBox2.Enter
        ' Entering the list preselects the first entry. A single entry is accepted at once, in the
        ' same way as ListBox2_DoubleClick.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.Visible = False
                Me.TextBox2.Text = Me.ListBox2.SelectedItem
                If ComboBox1.Text = "آجل" Then
                    ComboBox4.Text = TextBox2.Text
                End If
                new_balance(TextBox2.Text, Me.TextBox1.Text)
                ListBox2.Visible = False
                TextBox7.Focus()
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter (13) accepts the selection as a double-click would. Esc (27) closes the list and
        ' selects the typed text for retyping.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then ListBox2_DoubleClick(sender, e)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(27) Then
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub

    Private Sub ListBox2_Leave(sender As Object, e As System.EventArgs) Handles ListBox2.Leave
        ListBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the account's balance in Label29 and lists in ListBox8 the serials of this bill's rows
    ''' whose bkind contains the marked word. An empty account, or an account table with no rows,
    ''' shows 0000.
    ''' </summary>
    Sub new_balance(ByVal acount As String, ByVal num As Integer)
        Dim hg As New DataSet
        If acount = "" Then
            Me.Label29.Text = "0000"
            TextBox7.Focus()
            Exit Sub
        End If
        Dim dddd, Str_ As String
        Dim oRow As DataRow
        Dim Local_da As System.Data.SqlClient.SqlDataAdapter
        Dim dsp As Decimal
        Dim csp As Decimal
        Dim z As Integer
        Dim r As Decimal
        Dim ic As Integer
        ' The table name comes from passing the account name through Modify_table three times;
        ' QuoteTableName then brackets it.
        dddd = Modify_table(acount)
        dddd = Modify_table(dddd)
        dddd = Modify_table(dddd)
        Str_ = "select * from " & QuoteTableName(dddd)

        Dim data_connection As New System.Data.SqlClient.SqlConnection(CSUD)

        Local_da =
        New System.Data.SqlClient.SqlDataAdapter(Str_, CSUD)
        hg = New DataSet
        Local_da.Fill(hg)

        ' Determine whether any rows were returned.
        dsp = 0
        csp = 0
        z = hg.Tables(0).Rows.Count - 1
        If z < 0 Then
            Me.Label29.Text = "0000"
            TextBox7.Focus()
            Exit Sub
        End If
        ' dsp and csp are Decimal, so each running sum keeps fractional amounts.
        ' The balance is debt minus credit: debts of 500 and 200 against a credit of 150 give 550.
        For i = 0 To z
            oRow = hg.Tables(0).Rows(i)
            dsp = dsp + oRow("debt")
            csp = csp + oRow("credit")
        Next
        r = dsp - csp
        Me.Label29.Text = r
        ' num is an Integer, so it is put into the SQL as plain digits. LIKE '% شراءم %' needs a
        ' space on each side of the word within bkind.
        Str_ = "select * from " & QuoteTableName(dddd) & " where bnumber = " & num & " and bkind like '% شراءم %'"

        data_connection = New System.Data.SqlClient.SqlConnection(CSUD)

        Local_da =
        New System.Data.SqlClient.SqlDataAdapter(Str_, CSUD)
        hg = New DataSet
        Local_da.Fill(hg)

        ic = hg.Tables(0).Rows.Count - 1

        ' ListBox8 is cleared only when matching rows exist; with none, it keeps its earlier
        ' serials.
        If ic >= 0 Then

            Me.ListBox8.Items.Clear()
            For i = 0 To ic
                oRow = hg.Tables(0).Rows(i)

                Me.ListBox8.Items.Add(oRow("serial"))

            Next

            TextBox7.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Brackets the name and doubles each ], so a name cannot end the bracket early: a]b becomes
    ''' [a]]b].
    ''' </summary>
    Private Shared Function QuoteTableName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

    Private Sub TextBox6_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox6.TextChanged
        ' An empty or single-space box is reset to 0. That assignment raises this event again,
        ' which then finds "0" and goes no further.
        If TextBox6.Text = "" Then
            TextBox6.Text = 0
        ElseIf TextBox6.Text = " " Then
            TextBox6.Text = 0
        End If
        ' Totals are recomputed only when Label22 holds a nonzero value.
        If Val(Label22.Text) <> 0 Then total2()
    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox8.TextChanged
        If TextBox8.Text = "" Then
            TextBox8.Text = 0
        ElseIf TextBox8.Text = " " Then
            TextBox8.Text = 0
        End If
        If Val(Label22.Text) <> 0 Then total2()
    End Sub

    ''' <summary>
    ''' Stores the current grid row in the form-level y and shows it 1-based in Label48. Only a list
    ''' with one item is filled in automatically.
    ''' </summary>
    Private Sub ListBox1_Enter(sender As Object, e As System.EventArgs) Handles ListBox1.Enter
        Dim hhj, miney As Integer
        hhj = DataGrid1.CurrentCell.ColumnNumber
        y = DataGrid1.CurrentCell.RowNumber
        Label48.Text = y + 1
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)

            Try

                If ListBox1.Items.Count = 1 Then
                    new_mat(ListBox1.SelectedItem.ToString.Trim)

                    new_matprice(ListBox1.SelectedItem.ToString.Trim, 1)
                    ' miney stays 0 unless rpmony exceeds 5, and then it is rpmony+1: rpmony 7
                    ' reads ListBox10 entry 8, while rpmony 3 reads entry 0.
                    If rpmony > 5 Then
                        miney = rpmony + 1
                    End If
                    ' With use_kind 0, column 1 is the quantity and the line total is price times
                    ' quantity, so 12.5 by 4 gives 50. The discount is filled from discou only
                    ' when it is still 0. use_kind 1 shifts each of these columns one place to the
                    ' right.
                    If use_kind = 0 Then
                        DataGrid1(y, 0) = ListBox1.SelectedItem.ToString.Trim()
                        DataGrid1(y, 2) = ListBox9.Items(ListBox1.SelectedIndex())
                        DataGrid1(y, 3) = ListBox10.Items(miney)
                        DataGrid1(y, 4) = ListBox10.Items(miney) * DataGrid1(y, 1)
                        If DataGrid1(y, 5) = 0 Then
                            DataGrid1(y, 5) = discou
                        End If
                    Else
                        DataGrid1(y, 0) = ListBox1.SelectedItem.ToString.Trim()
                        DataGrid1(y, 3) = ListBox9.Items(ListBox1.SelectedIndex())
                        DataGrid1(y, 4) = ListBox10.Items(miney)
                        DataGrid1(y, 5) = ListBox10.Items(miney) * DataGrid1(y, 1)
                        If DataGrid1(y, 6) = 0 Then
                            DataGrid1(y, 6) = discou
                        End If
                    End If
                    Label31_MouseMove(sender, Nothing)
                    TextBox10.Text = ""
                    ListBox1.Items.Clear()
                    GroupBox3.Visible = False
                    matex1 = 0
                    DataGrid1.Enabled = True
                    DataGrid1.Focus()
                    ' Focus goes back to the quantity column of the same row.
                    DataGrid1.CurrentCell = New DataGridCell(y, 1)
                Else
                    Exit Sub
                End If
                If use_valid = 1 Then
                    Date_v(DataGrid1(y, 0).ToString)
                    DataGrid1(y, 6) = date_ss
                End If
            Catch myerror As Exception
                GroupBox3.Visible = False
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(y, 0)

                Exit Sub
            End Try

        Else
            Exit Sub
        End If
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox1.DoubleClick
        ' This y is local, so unlike ListBox1_Enter it leaves the form-level y unchanged. The
        ' double-click accepts whichever entry is selected, even when the list holds several.
        Dim hhj, y, miney As Integer
        hhj = DataGrid1.CurrentCell.ColumnNumber
        y = DataGrid1.CurrentCell.RowNumber
        If ListBox1.SelectedItem Is Nothing Then
            Exit Sub
        Else
            Label48.Text = y + 1
            new_mat(ListBox1.SelectedItem.ToString.Trim)
            ' new_mat and new_matprice run before the Try, so a failure inside them is not handled
            ' by this method's Catch.
            new_matprice(ListBox1.SelectedItem.ToString.Trim, 1)
            If rpmony > 5 Then
                miney = rpmony + 1
            End If
        End If

        Try
            If use_kind = 0 Then
                DataGrid1(y, 0) = ListBox1.SelectedItem.ToString.Trim()
                DataGrid1(y, 2) = ListBox9.Items(ListBox1.SelectedIndex())
                DataGrid1(y, 3) = ListBox10.Items(miney)
                DataGrid1(y, 4) = ListBox10.Items(miney) * DataGrid1(y, 1)
                If DataGrid1(y, 5) = 0 Then
                    DataGrid1(y, 5) = discou
                End If
            Else
                DataGrid1(y, 0) = ListBox1.SelectedItem.ToString.Trim()
                DataGrid1(y, 3) = ListBox9.Items(ListBox1.SelectedIndex())
                DataGrid1(y, 4) = ListBox10.Items(miney)
                DataGrid1(y, 5) = ListBox10.Items(miney) * DataGrid1(y, 1)
                If DataGrid1(y, 6) = 0 Then
                    DataGrid1(y, 6) = discou
                End If
            End If
            If use_valid = 1 Then
                Date_v(DataGrid1(y, 0).ToString)
                DataGrid1(y, 6) = date_ss
            End If
        Catch myerror As Exception
            GroupBox3.Visible = False
            DataGrid1.Enabled = True
            DataGrid1.Focus()
            DataGrid1.CurrentCell = New DataGridCell(y, 0)
            Exit Sub
        End Try

        ' The cleanup runs only when the grid writes succeed; the Catch has already exited
        ' otherwise.
        Label31_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        matex1 = 0
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        DataGrid1.CurrentCell = New DataGridCell(y, 1)
    End Sub
    ''' <summary>
    ''' Appends five values for the item to ListBox3: the stock on hand, then mmed, lpay, lsel and
    ''' profit from the last row of its table. The list is not cleared here, so each call adds five
    ''' more entries; rer clears it.
    ''' </summary>
    Sub new_mat(ByVal acount As String)
        Dim ytt As Decimal
        Dim lppa As Integer
        Try
            Dim hg As New DataSet
            Dim dddd, Str_ As String
            Dim Local_da As System.Data.SqlClient.SqlDataAdapter
            dddd = Modify_table(acount)
            dddd = Modify_table(dddd)
            dddd = Modify_table(dddd)
            Str_ = "select * from " & QuoteTableName(dddd)

            Dim data_connection As New System.Data.SqlClient.SqlConnection(CSUD)

            Local_da =
            New System.Data.SqlClient.SqlDataAdapter(Str_, CSUD)
            hg = New DataSet
            Local_da.Fill(hg)

            ' Determine whether any rows were returned.
            Dim z As Integer
            z = hg.Tables(0).Rows.Count - 1
            ' An item table with no rows still adds five "0" entries, keeping the five-entry
            ' layout.
            If z < 0 Then
                ListBox3.Items.Add("0")
                ListBox3.Items.Add("0")
                ListBox3.Items.Add("0")
                ListBox3.Items.Add("0")
                ListBox3.Items.Add("0")
                Exit Sub
            End If
            For i = 0 To z
                data_row = hg.Tables(0).Rows(i)

                ' Stock is the sum of a_in minus a_out over all rows: rows (10 in, 0 out) and (0
                ' in, 3 out) give 7. The absolute value is shown, so -2 appears as 2.
                ytt = ytt + data_row("a_in") - data_row("a_out")
            Next
            data_row = hg.Tables(0).Rows(z)

            ' Storing mmed in an Integer rounds any fraction to the nearest whole number, with
            ' halves going to the even number.
            lppa = data_row("mmed")
            ListBox3.Items.Add(System.Math.Abs(ytt))
            ListBox3.Items.Add(lppa)
            ListBox3.Items.Add(data_row("lpay"))
            ListBox3.Items.Add(data_row("lsel"))
            ListBox3.Items.Add(data_row("profit"))

            Dim uy As Integer
            uy = ListBox3.Items.Count
            uy = ListBox3.Items.Count
        Catch myerror As System.Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4446")
        End Try
    End Sub


End Class
